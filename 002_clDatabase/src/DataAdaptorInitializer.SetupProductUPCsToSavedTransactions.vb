Imports System.data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        '
        'Me.SqlInsertCommand30.Parameters
        '
        Me.SqlInsertCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateClosed", System.Data.SqlDbType.DateTime, 8, "DateClosed"))
        '
        'Me.SqlSelectCommand30
        '
        Me.SqlSelectCommand30.CommandText = "SELECT PerDiemID, EntityID, PerDiemEntityID, UserIDOpen, UserIDClose, IsClosed, " & _
            "DateStart, DateEnd, DateOpened, DateClosed FROM PerDiem"
        '
        'Me.SqlUpdateCommand30
        '
        Me.SqlUpdateCommand30.CommandText = "UPDATE PerDiem SET EntityID = @EntityID, PerDiemEntityID = @PerDiemEntityID, User" & _
            "IDOpen = @UserIDOpen, UserIDClose = @UserIDClose, IsClosed = @IsClosed, DateStar" & _
            "t = @DateStart, DateEnd = @DateEnd, DateOpened = @DateOpened, DateClosed = @Date" & _
            "Closed WHERE (PerDiemID = @Original_PerDiemID) AND (DateClosed = @Original_DateC" & _
            "losed) AND (DateEnd = @Original_DateEnd) AND (DateOpened = @Original_DateOpened)" & _
            " AND (DateStart = @Original_DateStart) AND (EntityID = @Original_EntityID) AND (" & _
            "IsClosed = @Original_IsClosed) AND (PerDiemEntityID = @Original_PerDiemEntityID) " & _
            "AND (UserIDClose = @Original_UserIDClose) AND (UserIDOpen = @Original_UserIDOpen" & _
            "); SELECT PerDiemID, EntityID, PerDiemEntityID, UserIDOpen, UserIDClose, IsClosed" & _
            ", DateStart, DateEnd, DateOpened, DateClosed FROM PerDiem WHERE (PerDiemID = @Pe" & _
            "rDiemID)"
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerDiemEntityID", System.Data.SqlDbType.Int, 4, "PerDiemEntityID"))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDOpen", System.Data.SqlDbType.Int, 4, "UserIDOpen"))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDClose", System.Data.SqlDbType.Int, 4, "UserIDClose"))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsClosed", System.Data.SqlDbType.Bit, 1, "IsClosed"))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateStart", System.Data.SqlDbType.DateTime, 8, "DateStart"))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateEnd", System.Data.SqlDbType.DateTime, 8, "DateEnd"))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateOpened", System.Data.SqlDbType.DateTime, 8, "DateOpened"))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateClosed", System.Data.SqlDbType.DateTime, 8, "DateClosed"))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerDiemID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerDiemID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateClosed", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateEnd", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateEnd", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateOpened", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOpened", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsClosed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerDiemEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerDiemEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDClose", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDClose", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDOpen", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDOpen", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerDiemID", System.Data.SqlDbType.Int, 4, "PerDiemID"))
        '
        'daProductUPCs
        '
        Me.daProductUPCs.DeleteCommand = Me.SqlDeleteCommand7
        Me.daProductUPCs.InsertCommand = Me.SqlInsertCommand7
        Me.daProductUPCs.SelectCommand = Me.SqlSelectCommand7
        Me.daProductUPCs.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProductUPCs", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UPC", "UPC"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID")})})
        Me.daProductUPCs.UpdateCommand = Me.SqlUpdateCommand7
        '
        'SqlInsertCommand7
        '
        Me.SqlInsertCommand7.CommandText = "INSERT INTO ProductUPCs(UPC, ProductID) VALUES (@UPC, @ProductID); SELECT UPC, Pr" & _
            "oductID FROM ProductUPCs WHERE (UPC = @UPC)"
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UPC", System.Data.SqlDbType.NVarChar, 50, "UPC"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        '
        'SqlSelectCommand7
        '
        Me.SqlSelectCommand7.CommandText = "SELECT UPC, ProductID FROM ProductUPCs"
        '
        'SqlUpdateCommand8
        '
        Me.SqlUpdateCommand8.CommandText = "UPDATE ResidentBalanceTypes SET Name = @Name, LedgerReference = @LedgerReference" & _
            ", Type = @Type, IsActive = @IsActive WHERE (BalanceTypeID = @Original_BalanceTyp" & _
            "eID) AND (IsActive = @Original_IsActive) AND (LedgerReference = @Original_Ledger" & _
            "Reference) AND (Name = @Original_Name) AND (Type = @Original_Type); SELECT Balan" & _
            "ceTypeID, Name, LedgerReference, Type, IsActive FROM ResidentBalanceTypes WHERE " & _
            "(BalanceTypeID = @BalanceTypeID)"
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 20, "Name"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LedgerReference", System.Data.SqlDbType.Int, 4, "LedgerReference"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceTypeID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LedgerReference", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LedgerReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalanceTypeID", System.Data.SqlDbType.Int, 4, "BalanceTypeID"))
        '
        'SqlDeleteCommand8
        '
        Me.SqlDeleteCommand8.CommandText = "DELETE FROM ResidentBalanceTypes WHERE (BalanceTypeID = @Original_BalanceTypeID)" & _
            " AND (IsActive = @Original_IsActive) AND (LedgerReference = @Original_LedgerRefe" & _
            "rence) AND (Name = @Original_Name) AND (Type = @Original_Type)"
        Me.SqlDeleteCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceTypeID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LedgerReference", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LedgerReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlSelectCommand8
        '
        Me.SqlSelectCommand8.CommandText = "SELECT BalanceTypeID, Name, LedgerReference, Type, IsActive FROM ResidentBalance" & _
            "Types"
        '
        'SqlInsertCommand8
        '
        Me.SqlInsertCommand8.CommandText = "INSERT INTO ResidentBalanceTypes(Name, LedgerReference, Type, IsActive) VALUES (@" & _
            "Name, @LedgerReference, @Type, @IsActive); SELECT BalanceTypeID, Name, LedgerRef" & _
            "erence, Type, IsActive FROM ResidentBalanceTypes WHERE (BalanceTypeID = @@IDENTI" & _
            "TY)"
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 20, "Name"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LedgerReference", System.Data.SqlDbType.Int, 4, "LedgerReference"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        '
        'daReconciles
        '
        Me.daReconciles.DeleteCommand = Me.SqlDeleteCommand15
        Me.daReconciles.InsertCommand = Me.SqlInsertCommand15
        Me.daReconciles.SelectCommand = Me.SqlSelectCommand15
        Me.daReconciles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Reconciles", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ReconcileID", "ReconcileID"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("BankAccountID", "BankAccountID"), New System.Data.Common.DataColumnMapping("StatementDate", "StatementDate"), New System.Data.Common.DataColumnMapping("StartBalanceStmt", "StartBalanceStmt"), New System.Data.Common.DataColumnMapping("EndBalanceStmt", "EndBalanceStmt"), New System.Data.Common.DataColumnMapping("StartBalanceReg", "StartBalanceReg"), New System.Data.Common.DataColumnMapping("EndBalanceReg", "EndBalanceReg"), New System.Data.Common.DataColumnMapping("AmountDeductions", "AmountDeductions"), New System.Data.Common.DataColumnMapping("AmountAdditions", "AmountAdditions"), New System.Data.Common.DataColumnMapping("DeductionComment", "DeductionComment"), New System.Data.Common.DataColumnMapping("AdditionComment", "AdditionComment"), New System.Data.Common.DataColumnMapping("ReconcileComment", "ReconcileComment"), New System.Data.Common.DataColumnMapping("ReconcileDate", "ReconcileDate")})})
        Me.daReconciles.UpdateCommand = Me.SqlUpdateCommand15
        '
        'SqlDeleteCommand15
        '
        Me.SqlDeleteCommand15.CommandText = "DELETE FROM Reconciles WHERE (ReconcileID = @Original_ReconcileID) AND (Addition" & _
            "Comment = @Original_AdditionComment) AND (AmountAdditions = @Original_AmountAddi" & _
            "tions) AND (AmountDeductions = @Original_AmountDeductions) AND (BankAccountID = " & _
            "@Original_BankAccountID) AND (DeductionComment = @Original_DeductionComment) AND" & _
            " (EndBalanceReg = @Original_EndBalanceReg) AND (EndBalanceStmt = @Original_EndBal" & _
            "anceStmt) AND (ReconcileComment = @Original_ReconcileComment) AND (ReconcileDate" & _
            " = @Original_ReconcileDate) AND (StartBalanceReg = @Original_StartBalanceReg) AN" & _
            "D (StartBalanceStmt = @Original_StartBalanceStmt) AND (StatementDate = @Original" & _
            "_StatementDate) AND (UserID = @Original_UserID)"
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReconcileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReconcileID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AdditionComment", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdditionComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AmountAdditions", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AmountAdditions", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AmountDeductions", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AmountDeductions", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DeductionComment", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeductionComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EndBalanceReg", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndBalanceReg", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EndBalanceStmt", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndBalanceStmt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReconcileComment", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReconcileComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReconcileDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReconcileDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StartBalanceReg", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartBalanceReg", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StartBalanceStmt", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartBalanceStmt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StatementDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StatementDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand15
        '
        Me.SqlInsertCommand15.CommandText = "INSERT INTO Reconciles(UserID, BankAccountID, StatementDate, StartBalanceStmt, E" & _
            "ndBalanceStmt, StartBalanceReg, EndBalanceReg, AmountDeductions, AmountAdditions" & _
            ", DeductionComment, AdditionComment, ReconcileComment, ReconcileDate) VALUES (@U" & _
            "serID, @BankAccountID, @StatementDate, @StartBalanceStmt, @EndBalanceStmt, @Star" & _
            "tBalanceReg, @EndBalanceReg, @AmountDeductions, @AmountAdditions, @DeductionComm" & _
            "ent, @AdditionComment, @ReconcileComment, @ReconcileDate); SELECT ReconcileID, U" & _
            "serID, BankAccountID, StatementDate, StartBalanceStmt, EndBalanceStmt, StartBala" & _
            "nceReg, EndBalanceReg, AmountDeductions, AmountAdditions, DeductionComment, Addi" & _
            "tionComment, ReconcileComment, ReconcileDate FROM Reconciles WHERE (ReconcileID " & _
            "= @@IDENTITY)"
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StatementDate", System.Data.SqlDbType.DateTime, 8, "StatementDate"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StartBalanceStmt", System.Data.SqlDbType.Int, 4, "StartBalanceStmt"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EndBalanceStmt", System.Data.SqlDbType.Int, 4, "EndBalanceStmt"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StartBalanceReg", System.Data.SqlDbType.Int, 4, "StartBalanceReg"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EndBalanceReg", System.Data.SqlDbType.Int, 4, "EndBalanceReg"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AmountDeductions", System.Data.SqlDbType.Int, 4, "AmountDeductions"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AmountAdditions", System.Data.SqlDbType.Int, 4, "AmountAdditions"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DeductionComment", System.Data.SqlDbType.NVarChar, 1000, "DeductionComment"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AdditionComment", System.Data.SqlDbType.NVarChar, 1000, "AdditionComment"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReconcileComment", System.Data.SqlDbType.NVarChar, 1000, "ReconcileComment"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReconcileDate", System.Data.SqlDbType.DateTime, 8, "ReconcileDate"))
        '
        'SqlSelectCommand15
        '
        Me.SqlSelectCommand15.CommandText = "SELECT ReconcileID, UserID, BankAccountID, StatementDate, StartBalanceStmt, EndB" & _
            "alanceStmt, StartBalanceReg, EndBalanceReg, AmountDeductions, AmountAdditions, D" & _
            "eductionComment, AdditionComment, ReconcileComment, ReconcileDate FROM Reconcile" & _
            "s"
        '
        'SqlUpdateCommand15
        '
        Me.SqlUpdateCommand15.CommandText = "UPDATE Reconciles SET UserID = @UserID, BankAccountID = @BankAccountID, Statement" & _
            "Date = @StatementDate, StartBalanceStmt = @StartBalanceStmt, EndBalanceStmt = @E" & _
            "ndBalanceStmt, StartBalanceReg = @StartBalanceReg, EndBalanceReg = @EndBalanceRe" & _
            "g, AmountDeductions = @AmountDeductions, AmountAdditions = @AmountAdditions, Ded" & _
            "uctionComment = @DeductionComment, AdditionComment = @AdditionComment, Reconcile" & _
            "Comment = @ReconcileComment, ReconcileDate = @ReconcileDate WHERE (ReconcileID =" & _
            " @Original_ReconcileID) AND (AdditionComment = @Original_AdditionComment) AND (A" & _
            "mountAdditions = @Original_AmountAdditions) AND (AmountDeductions = @Original_Am" & _
            "ountDeductions) AND (BankAccountID = @Original_BankAccountID) AND (DeductionComm" & _
            "ent = @Original_DeductionComment) AND (EndBalanceReg = @Original_EndBalanceReg) A" & _
            "ND (EndBalanceStmt = @Original_EndBalanceStmt) AND (ReconcileComment = @Original" & _
            "_ReconcileComment) AND (ReconcileDate = @Original_ReconcileDate) AND (StartBalan" & _
            "ceReg = @Original_StartBalanceReg) AND (StartBalanceStmt = @Original_StartBalance" & _
            "Stmt) AND (StatementDate = @Original_StatementDate) AND (UserID = @Original_User" & _
            "ID); SELECT ReconcileID, UserID, BankAccountID, StatementDate, StartBalanceStmt," & _
            " EndBalanceStmt, StartBalanceReg, EndBalanceReg, AmountDeductions, AmountAddition" & _
            "s, DeductionComment, AdditionComment, ReconcileComment, ReconcileDate FROM Recon" & _
            "ciles WHERE (ReconcileID = @ReconcileID)"
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StatementDate", System.Data.SqlDbType.DateTime, 8, "StatementDate"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StartBalanceStmt", System.Data.SqlDbType.Int, 4, "StartBalanceStmt"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EndBalanceStmt", System.Data.SqlDbType.Int, 4, "EndBalanceStmt"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StartBalanceReg", System.Data.SqlDbType.Int, 4, "StartBalanceReg"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EndBalanceReg", System.Data.SqlDbType.Int, 4, "EndBalanceReg"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AmountDeductions", System.Data.SqlDbType.Int, 4, "AmountDeductions"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AmountAdditions", System.Data.SqlDbType.Int, 4, "AmountAdditions"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DeductionComment", System.Data.SqlDbType.NVarChar, 1000, "DeductionComment"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AdditionComment", System.Data.SqlDbType.NVarChar, 1000, "AdditionComment"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReconcileComment", System.Data.SqlDbType.NVarChar, 1000, "ReconcileComment"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReconcileDate", System.Data.SqlDbType.DateTime, 8, "ReconcileDate"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReconcileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReconcileID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AdditionComment", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdditionComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AmountAdditions", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AmountAdditions", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AmountDeductions", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AmountDeductions", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DeductionComment", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeductionComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EndBalanceReg", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndBalanceReg", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EndBalanceStmt", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndBalanceStmt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReconcileComment", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReconcileComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReconcileDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReconcileDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StartBalanceReg", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartBalanceReg", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StartBalanceStmt", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartBalanceStmt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StatementDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StatementDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReconcileID", System.Data.SqlDbType.Int, 4, "ReconcileID"))
        '
        'SqlInsertCommand14
        '
        Me.SqlInsertCommand14.CommandText = "INSERT INTO ProductGroups(GroupCode, Name, PrintPriority, OrderPriority, MinItemC" & _
            "ode, MaxItemCode, SitePurchaseLimit) VALUES (@GroupCode, @Name, @PrintPriority, @" & _
            "OrderPriority, @MinItemCode, @MaxItemCode, @SitePurchaseLimit); SELECT GroupID, " & _
            "GroupCode, Name, PrintPriority, OrderPriority, MinItemCode, MaxItemCode, SitePurc" & _
            "haseLimit FROM ProductGroups WHERE (GroupID = @@IDENTITY)"
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupCode", System.Data.SqlDbType.Int, 4, "GroupCode"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 20, "Name"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrintPriority", System.Data.SqlDbType.Int, 4, "PrintPriority"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderPriority", System.Data.SqlDbType.Int, 4, "OrderPriority"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinItemCode", System.Data.SqlDbType.Int, 4, "MinItemCode"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxItemCode", System.Data.SqlDbType.Int, 4, "MaxItemCode"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SitePurchaseLimit", System.Data.SqlDbType.Int, 4, "SitePurchaseLimit"))
        '
        'SqlDeleteCommand14
        '
        Me.SqlDeleteCommand14.CommandText = "DELETE FROM ProductGroups WHERE (GroupID = @Original_GroupID) AND (GroupCode = @O" & _
            "riginal_GroupCode) AND (MaxItemCode = @Original_MaxItemCode) AND (MinItemCode = " & _
            "@Original_MinItemCode) AND (Name = @Original_Name) AND (OrderPriority = @Origina" & _
            "l_OrderPriority) AND (PrintPriority = @Original_PrintPriority) AND (SitePurchase" & _
            "Limit = @Original_SitePurchaseLimit)"
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxItemCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxItemCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinItemCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinItemCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrderPriority", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderPriority", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrintPriority", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintPriority", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SitePurchaseLimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SitePurchaseLimit", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlUpdateCommand14
        '
        Me.SqlUpdateCommand14.CommandText = "UPDATE ProductGroups SET GroupCode = @GroupCode, Name = @Name, PrintPriority = @P" & _
            "rintPriority, OrderPriority = @OrderPriority, MinItemCode = @MinItemCode, MaxItem" & _
            "Code = @MaxItemCode, SitePurchaseLimit = @SitePurchaseLimit WHERE (GroupID = @Or" & _
            "iginal_GroupID) AND (GroupCode = @Original_GroupCode) AND (MaxItemCode = @Origin" & _
            "al_MaxItemCode) AND (MinItemCode = @Original_MinItemCode) AND (Name = @Original_" & _
            "Name) AND (OrderPriority = @Original_OrderPriority) AND (PrintPriority = @Origina" & _
            "l_PrintPriority) AND (SitePurchaseLimit = @Original_SitePurchaseLimit); SELECT Gr" & _
            "oupID, GroupCode, Name, PrintPriority, OrderPriority, MinItemCode, MaxItemCode, S" & _
            "itePurchaseLimit FROM ProductGroups WHERE (GroupID = @GroupID)"
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupCode", System.Data.SqlDbType.Int, 4, "GroupCode"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 20, "Name"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrintPriority", System.Data.SqlDbType.Int, 4, "PrintPriority"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderPriority", System.Data.SqlDbType.Int, 4, "OrderPriority"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinItemCode", System.Data.SqlDbType.Int, 4, "MinItemCode"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxItemCode", System.Data.SqlDbType.Int, 4, "MaxItemCode"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SitePurchaseLimit", System.Data.SqlDbType.Int, 4, "SitePurchaseLimit"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxItemCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxItemCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinItemCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinItemCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrderPriority", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderPriority", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrintPriority", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintPriority", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SitePurchaseLimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SitePurchaseLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupID", System.Data.SqlDbType.Int, 4, "GroupID"))
        '
        'daResidentBalanceTypes
        '
        Me.daResidentBalanceTypes.DeleteCommand = Me.SqlDeleteCommand8
        Me.daResidentBalanceTypes.InsertCommand = Me.SqlInsertCommand8
        Me.daResidentBalanceTypes.SelectCommand = Me.SqlSelectCommand8
        Me.daResidentBalanceTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ResidentBalanceTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BalanceTypeID", "BalanceTypeID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("LedgerReference", "LedgerReference"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive")})})
        Me.daResidentBalanceTypes.UpdateCommand = Me.SqlUpdateCommand8
        '
        'SqlSelectCommand14
        '
        Me.SqlSelectCommand14.CommandText = "SELECT GroupID, GroupCode, Name, PrintPriority, OrderPriority, MinItemCode, MaxI" & _
            "temCode, SitePurchaseLimit FROM ProductGroups"
        '
        'daProductGroups
        '
        Me.daProductGroups.DeleteCommand = Me.SqlDeleteCommand14
        Me.daProductGroups.InsertCommand = Me.SqlInsertCommand14
        Me.daProductGroups.SelectCommand = Me.SqlSelectCommand14
        Me.daProductGroups.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProductGroups", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("GroupID", "GroupID"), New System.Data.Common.DataColumnMapping("GroupCode", "GroupCode"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("PrintPriority", "PrintPriority"), New System.Data.Common.DataColumnMapping("OrderPriority", "OrderPriority"), New System.Data.Common.DataColumnMapping("MinItemCode", "MinItemCode"), New System.Data.Common.DataColumnMapping("MaxItemCode", "MaxItemCode"), New System.Data.Common.DataColumnMapping("SitePurchaseLimit", "SitePurchaseLimit")})})
        Me.daProductGroups.UpdateCommand = Me.SqlUpdateCommand14
        '
        'SqlSelectCommand27
        '
        Me.SqlSelectCommand27.CommandText = "SELECT SavedTransactionID, Name, EntityID, Amount, UserID, Comment FROM SavedTran" & _
            "sactions"
        '
        'SqlInsertCommand27
        '
        Me.SqlInsertCommand27.CommandText = "INSERT INTO SavedTransactions(Name, EntityID, Amount, UserID, Comment) VALUES (@N" & _
            "ame, @EntityID, @Amount, @UserID, @Comment); SELECT SavedTransactionID, Name, Ent" & _
            "ityID, Amount, UserID, Comment FROM SavedTransactions WHERE (SavedTransactionID " & _
            "= @@IDENTITY)"
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 50, "Name"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.NVarChar, 2000, "Comment"))
        '
        'daSavedTransactions
        '
        Me.daSavedTransactions.DeleteCommand = Me.SqlDeleteCommand27
        Me.daSavedTransactions.InsertCommand = Me.SqlInsertCommand27
        Me.daSavedTransactions.SelectCommand = Me.SqlSelectCommand27
        Me.daSavedTransactions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SavedTransactions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("SavedTransactionID", "SavedTransactionID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("Comment", "Comment")})})
        Me.daSavedTransactions.UpdateCommand = Me.SqlUpdateCommand27
        '
        'SqlDeleteCommand27
        '
        Me.SqlDeleteCommand27.CommandText = "DELETE FROM SavedTransactions WHERE (SavedTransactionID = @Original_SavedTransact" & _
            "ionID) AND (Amount = @Original_Amount) AND (Comment = @Original_Comment) AND (En" & _
            "tityID = @Original_EntityID) AND (Name = @Original_Name) AND (UserID = @Origina" & _
            "l_UserID)"
        Me.SqlDeleteCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SavedTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SavedTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.NVarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlUpdateCommand27
        '
        Me.SqlUpdateCommand27.CommandText = "UPDATE SavedTransactions SET Name = @Name, EntityID = @EntityID, Amount = @Amount" & _
            ", UserID = @UserID, Comment = @Comment WHERE (SavedTransactionID = @Original_Sav" & _
            "edTransactionID) AND (Amount = @Original_Amount) AND (Comment = @Original_Commen" & _
            "t) AND (EntityID = @Original_EntityID) AND (Name = @Original_Name) AND (UserID =" & _
            " @Original_UserID); SELECT SavedTransactionID, Name, EntityID, Amount, UserID, Co" & _
            "mment FROM SavedTransactions WHERE (SavedTransactionID = @SavedTransactionID)"
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 50, "Name"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.NVarChar, 2000, "Comment"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SavedTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SavedTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.NVarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SavedTransactionID", System.Data.SqlDbType.Int, 4, "SavedTransactionID"))
        '
        'SqlSelectCommand20
        '
        Me.SqlSelectCommand20.CommandText = "SELECT ProductID, SiteID, OrderCode, ShortDescription, SalePrice, VendorPrice, T" & _
            "axRate, GroupID, IsActive, QtyOnHand, QtyOnOrder, QtyOutofStock, QtyReorder, Ave" & _
            "rageCost, LastCost, LastPurchaseDate, LastCountDate, LastPurchaseVendor, IsQtyTr" & _
            "acked, IsOnsiteItem, Vendor1ID, Vendor2ID, Vendor3ID, Vendor4ID, Vendor5ID, Stoc" & _
            "kLocation, Comment, LongDescription, ReorderMethod, ReorderWeeks, ShortDescSpani" & _
            "sh, TinyDescription, IsKit, SalesUnit, ExemptAmount, IsIndigent, PiecesSold, Ware" & _
            "houseOutOfStock, PhoneticDescription FROM Products"
        '
        'SqlInsertCommand20
        '
        Me.SqlInsertCommand20.CommandText = "INSERT INTO Products(SiteID, OrderCode, ShortDescription, SalePrice, VendorPrice," & _
            " TaxRate, GroupID, IsActive, QtyOnHand, QtyOnOrder, QtyOutofStock, QtyReorder, Av" & _
            "erageCost, LastCost, LastPurchaseDate, LastCountDate, LastPurchaseVendor, IsQtyT" & _
            "racked, IsOnsiteItem, Vendor1ID, Vendor2ID, Vendor3ID, Vendor4ID, Vendor5ID, Sto" & _
            "ckLocation, Comment, LongDescription, ReorderMethod, ReorderWeeks, ShortDescSpan" & _
            "ish, TinyDescription, IsKit, SalesUnit, ExemptAmount, IsIndigent, PiecesSold, War" & _
            "ehouseOutOfStock, PhoneticDescription) VALUES (@SiteID, @OrderCode, @ShortDescri" & _
            "ption, @SalePrice, @VendorPrice, @TaxRate, @GroupID, @IsActive, @QtyOnHand, @QtyO" & _
            "nOrder, @QtyOutofStock, @QtyReorder, @AverageCost, @LastCost, @LastPurchaseDate," & _
            " @LastCountDate, @LastPurchaseVendor, @IsQtyTracked, @IsOnsiteItem, @Vendor1ID, @" & _
            "Vendor2ID, @Vendor3ID, @Vendor4ID, @Vendor5ID, @StockLocation, @Comment, @LongDe" & _
            "scription, @ReorderMethod, @ReorderWeeks, @ShortDescSpanish, @TinyDescription, @" & _
            "IsKit, @SalesUnit, @ExemptAmount, @IsIndigent, @PiecesSold, @WarehouseOutOfStock" & _
            ", @PhoneticDescription); SELECT ProductID, SiteID, OrderCode, ShortDescription, S" & _
            "alePrice, VendorPrice, TaxRate, GroupID, IsActive, QtyOnHand, QtyOnOrder, QtyOuto" & _
            "fStock, QtyReorder, AverageCost, LastCost, LastPurchaseDate, LastCountDate, LastP" & _
            "urchaseVendor, IsQtyTracked, IsOnsiteItem, Vendor1ID, Vendor2ID, Vendor3ID, Vendo" & _
            "r4ID, Vendor5ID, StockLocation, Comment, LongDescription, ReorderMethod, ReorderW" & _
            "eeks, ShortDescSpanish, TinyDescription, IsKit, SalesUnit, ExemptAmount, IsIndige" & _
            "nt, PiecesSold, WarehouseOutOfStock, PhoneticDescription FROM Products WHERE (Pro" & _
            "ductID = @@IDENTITY)"
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SiteID", System.Data.SqlDbType.Int, 4, "SiteID"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderCode", System.Data.SqlDbType.Int, 4, "OrderCode"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShortDescription", System.Data.SqlDbType.NVarChar, 255, "ShortDescription"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalePrice", System.Data.SqlDbType.Int, 4, "SalePrice"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorPrice", System.Data.SqlDbType.Int, 4, "VendorPrice"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupID", System.Data.SqlDbType.Int, 4, "GroupID"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOnHand", System.Data.SqlDbType.Int, 4, "QtyOnHand"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOnOrder", System.Data.SqlDbType.Int, 4, "QtyOnOrder"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOutofStock", System.Data.SqlDbType.Int, 4, "QtyOutofStock"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyReorder", System.Data.SqlDbType.Int, 4, "QtyReorder"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AverageCost", System.Data.SqlDbType.Int, 4, "AverageCost"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastCost", System.Data.SqlDbType.Int, 4, "LastCost"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastPurchaseDate", System.Data.SqlDbType.DateTime, 8, "LastPurchaseDate"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastCountDate", System.Data.SqlDbType.DateTime, 8, "LastCountDate"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastPurchaseVendor", System.Data.SqlDbType.Int, 4, "LastPurchaseVendor"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsQtyTracked", System.Data.SqlDbType.Bit, 1, "IsQtyTracked"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOnsiteItem", System.Data.SqlDbType.Bit, 1, "IsOnsiteItem"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor1ID", System.Data.SqlDbType.Int, 4, "Vendor1ID"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor2ID", System.Data.SqlDbType.Int, 4, "Vendor2ID"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor3ID", System.Data.SqlDbType.Int, 4, "Vendor3ID"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor4ID", System.Data.SqlDbType.Int, 4, "Vendor4ID"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor5ID", System.Data.SqlDbType.Int, 4, "Vendor5ID"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StockLocation", System.Data.SqlDbType.Int, 4, "StockLocation"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.NVarChar, 2000, "Comment"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LongDescription", System.Data.SqlDbType.NVarChar, 2000, "LongDescription"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderMethod", System.Data.SqlDbType.Int, 4, "ReorderMethod"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderWeeks", System.Data.SqlDbType.[Decimal], 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ReorderWeeks", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShortDescSpanish", System.Data.SqlDbType.NVarChar, 255, "ShortDescSpanish"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TinyDescription", System.Data.SqlDbType.NVarChar, 50, "TinyDescription"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsKit", System.Data.SqlDbType.Bit, 1, "IsKit"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalesUnit", System.Data.SqlDbType.Int, 4, "SalesUnit"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExemptAmount", System.Data.SqlDbType.Int, 4, "ExemptAmount"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIndigent", System.Data.SqlDbType.Bit, 1, "IsIndigent"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PiecesSold", System.Data.SqlDbType.Int, 4, "PiecesSold"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WarehouseOutOfStock", System.Data.SqlDbType.Bit, 1, "WarehouseOutOfStock"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhoneticDescription", System.Data.SqlDbType.NVarChar, 255, "PhoneticDescription"))

    End Sub

#End Region

End Class
