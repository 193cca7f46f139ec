Option Strict On
Option Explicit On


Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart18()
        '
        'SqlInsertCommand6
        '
        Me.SqlInsertCommand6.CommandText = "INSERT INTO CashDrawers(Name, LedgerReference, KioskFolder, KioskLastTransaction," & _
        " IsKiosk, BankingFee, BankingFeeFundID, PettyCashDrawer, BankAccountID, KioskCod" & _
        "e, IsActive, LastUncountedReceiptPrint, AllowedUserID, BookingKioskStatus, MinAm" & _
        "tForBankingFee, SecondBankingFee, SecondBankingFeeFundID, BondFee, BondFeeFundI" & _
        "D, BondFeeEnabled) VALUES (@Name, @LedgerReference, @KioskFolder, @KioskLastTra" & _
        "nsaction, @IsKiosk, @BankingFee, @BankingFeeFundID, @PettyCashDrawer, @BankAccou" & _
        "ntID, @KioskCode, @IsActive, @LastUncountedReceiptPrint, @AllowedUserID, @Bookin" & _
        "gKioskStatus, @MinAmtForBankingFee, @SecondBankingFee, @SecondBankingFeeFundID, " & _
        "@BondFee, @BondFeeFundID, @BondFeeEnabled); SELECT CashDrawerID, Name, LedgerRef" & _
        "erence, KioskFolder, KioskLastTransaction, IsKiosk, BankingFee, BankingFeeFundID" & _
        ", PettyCashDrawer, BankAccountID, KioskCode, IsActive, LastUncountedReceiptPrint" & _
        ", AllowedUserID, BookingKioskStatus, MinAmtForBankingFee, SecondBankingFee, Seco" & _
        "ndBankingFeeFundID, BondFee, BondFeeFundID, BondFeeEnabled FROM CashDrawers WHER" & _
        "E (CashDrawerID = @@IDENTITY)"
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 50, "Name"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LedgerReference", System.Data.SqlDbType.Int, 4, "LedgerReference"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KioskFolder", System.Data.SqlDbType.NVarChar, 1000, "KioskFolder"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KioskLastTransaction", System.Data.SqlDbType.Int, 4, "KioskLastTransaction"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsKiosk", System.Data.SqlDbType.Bit, 1, "IsKiosk"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankingFee", System.Data.SqlDbType.Int, 4, "BankingFee"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankingFeeFundID", System.Data.SqlDbType.Int, 4, "BankingFeeFundID"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PettyCashDrawer", System.Data.SqlDbType.Bit, 1, "PettyCashDrawer"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KioskCode", System.Data.SqlDbType.NVarChar, 25, "KioskCode"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastUncountedReceiptPrint", System.Data.SqlDbType.DateTime, 8, "LastUncountedReceiptPrint"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.Int, 4, "AllowedUserID"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingKioskStatus", System.Data.SqlDbType.Int, 4, "BookingKioskStatus"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinAmtForBankingFee", System.Data.SqlDbType.Int, 4, "MinAmtForBankingFee"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBankingFee", System.Data.SqlDbType.Int, 4, "SecondBankingFee"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBankingFeeFundID", System.Data.SqlDbType.Int, 4, "SecondBankingFeeFundID"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFee", System.Data.SqlDbType.Int, 4, "BondFee"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFeeFundID", System.Data.SqlDbType.Int, 4, "BondFeeFundID"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFeeEnabled", System.Data.SqlDbType.Bit, 1, "BondFeeEnabled"))
        '
        'SqlUpdateCommand6
        '
        Me.SqlUpdateCommand6.CommandText = "UPDATE CashDrawers SET Name = @Name, LedgerReference = @LedgerReference, KioskFol" & _
        "der = @KioskFolder, KioskLastTransaction = @KioskLastTransaction, IsKiosk = @IsK" & _
        "iosk, BankingFee = @BankingFee, BankingFeeFundID = @BankingFeeFundID, PettyCashD" & _
        "rawer = @PettyCashDrawer, BankAccountID = @BankAccountID, KioskCode = @KioskCode" & _
        ", IsActive = @IsActive, LastUncountedReceiptPrint = @LastUncountedReceiptPrint, " & _
        "AllowedUserID = @AllowedUserID, BookingKioskStatus = @BookingKioskStatus, MinAmt" & _
        "ForBankingFee = @MinAmtForBankingFee, SecondBankingFee = @SecondBankingFee, Seco" & _
        "ndBankingFeeFundID = @SecondBankingFeeFundID, BondFee = @BondFee, BondFeeFundID " & _
        "= @BondFeeFundID, BondFeeEnabled = @BondFeeEnabled WHERE (CashDrawerID = @Origin" & _
        "al_CashDrawerID) AND (AllowedUserID = @Original_AllowedUserID) AND (BankAccountI" & _
        "D = @Original_BankAccountID) AND (BankingFee = @Original_BankingFee) AND (Bankin" & _
        "gFeeFundID = @Original_BankingFeeFundID) AND (BondFee = @Original_BondFee) AND (B" & _
        "ondFeeEnabled = @Original_BondFeeEnabled) AND (BondFeeFundID = @Original_BondFee" & _
        "FundID) AND (BookingKioskStatus = @Original_BookingKioskStatus) AND (IsActive = " & _
        "@Original_IsActive) AND (IsKiosk = @Original_IsKiosk) AND (KioskCode = @Original" & _
        "_KioskCode) AND (KioskFolder = @Original_KioskFolder) AND (KioskLastTransaction " & _
        "= @Original_KioskLastTransaction) AND (LastUncountedReceiptPrint = @Original_Last" & _
        "UncountedReceiptPrint) AND (LedgerReference = @Original_LedgerReference) AND (Mi" & _
        "nAmtForBankingFee = @Original_MinAmtForBankingFee) AND (Name = @Original_Name) A" & _
        "ND (PettyCashDrawer = @Original_PettyCashDrawer) AND (SecondBankingFee = @Origin" & _
        "al_SecondBankingFee) AND (SecondBankingFeeFundID = @Original_SecondBankingFeeFun" & _
        "dID); SELECT CashDrawerID, Name, LedgerReference, KioskFolder, KioskLastTransacti" & _
        "on, IsKiosk, BankingFee, BankingFeeFundID, PettyCashDrawer, BankAccountID, Kiosk" & _
        "Code, IsActive, LastUncountedReceiptPrint, AllowedUserID, BookingKioskStatus, Mi" & _
        "nAmtForBankingFee, SecondBankingFee, SecondBankingFeeFundID, BondFee, BondFeeFun" & _
        "dID, BondFeeEnabled FROM CashDrawers WHERE (CashDrawerID = @CashDrawerID)"
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 50, "Name"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LedgerReference", System.Data.SqlDbType.Int, 4, "LedgerReference"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KioskFolder", System.Data.SqlDbType.NVarChar, 1000, "KioskFolder"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KioskLastTransaction", System.Data.SqlDbType.Int, 4, "KioskLastTransaction"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsKiosk", System.Data.SqlDbType.Bit, 1, "IsKiosk"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankingFee", System.Data.SqlDbType.Int, 4, "BankingFee"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankingFeeFundID", System.Data.SqlDbType.Int, 4, "BankingFeeFundID"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PettyCashDrawer", System.Data.SqlDbType.Bit, 1, "PettyCashDrawer"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KioskCode", System.Data.SqlDbType.NVarChar, 25, "KioskCode"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastUncountedReceiptPrint", System.Data.SqlDbType.DateTime, 8, "LastUncountedReceiptPrint"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.Int, 4, "AllowedUserID"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingKioskStatus", System.Data.SqlDbType.Int, 4, "BookingKioskStatus"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinAmtForBankingFee", System.Data.SqlDbType.Int, 4, "MinAmtForBankingFee"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBankingFee", System.Data.SqlDbType.Int, 4, "SecondBankingFee"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBankingFeeFundID", System.Data.SqlDbType.Int, 4, "SecondBankingFeeFundID"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFee", System.Data.SqlDbType.Int, 4, "BondFee"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFeeFundID", System.Data.SqlDbType.Int, 4, "BondFeeFundID"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFeeEnabled", System.Data.SqlDbType.Bit, 1, "BondFeeEnabled"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowedUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankingFeeFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankingFeeFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFeeEnabled", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFeeEnabled", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFeeFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFeeFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BookingKioskStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BookingKioskStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsKiosk", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsKiosk", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KioskCode", System.Data.SqlDbType.NVarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KioskCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KioskFolder", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KioskFolder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KioskLastTransaction", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KioskLastTransaction", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastUncountedReceiptPrint", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUncountedReceiptPrint", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LedgerReference", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LedgerReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinAmtForBankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinAmtForBankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PettyCashDrawer", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PettyCashDrawer", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBankingFeeFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBankingFeeFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        '
        'SqlDeleteCommand6
        '
        Me.SqlDeleteCommand6.CommandText = "DELETE FROM CashDrawers WHERE (CashDrawerID = @Original_CashDrawerID) AND (Allowe" & _
        "dUserID = @Original_AllowedUserID) AND (BankAccountID = @Original_BankAccountID)" & _
        " AND (BankingFee = @Original_BankingFee) AND (BankingFeeFundID = @Original_Banki" & _
        "ngFeeFundID) AND (BondFee = @Original_BondFee) AND (BondFeeEnabled = @Original_B" & _
        "ondFeeEnabled) AND (BondFeeFundID = @Original_BondFeeFundID) AND (BookingKioskS" & _
        "tatus = @Original_BookingKioskStatus) AND (IsActive = @Original_IsActive) AND (I" & _
        "sKiosk = @Original_IsKiosk) AND (KioskCode = @Original_KioskCode) AND (KioskFold" & _
        "er = @Original_KioskFolder) AND (KioskLastTransaction = @Original_KioskLastTrans" & _
        "action) AND (LastUncountedReceiptPrint = @Original_LastUncountedReceiptPrint) AN" & _
        "D (LedgerReference = @Original_LedgerReference) AND (MinAmtForBankingFee = @Orig" & _
        "inal_MinAmtForBankingFee) AND (Name = @Original_Name) AND (PettyCashDrawer = @Or" & _
        "iginal_PettyCashDrawer) AND (SecondBankingFee = @Original_SecondBankingFee) AND " & _
        "(SecondBankingFeeFundID = @Original_SecondBankingFeeFundID)"
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowedUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankingFeeFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankingFeeFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFeeEnabled", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFeeEnabled", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFeeFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFeeFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BookingKioskStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BookingKioskStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsKiosk", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsKiosk", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KioskCode", System.Data.SqlDbType.NVarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KioskCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KioskFolder", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KioskFolder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KioskLastTransaction", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KioskLastTransaction", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastUncountedReceiptPrint", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUncountedReceiptPrint", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LedgerReference", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LedgerReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinAmtForBankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinAmtForBankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PettyCashDrawer", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PettyCashDrawer", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBankingFeeFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBankingFeeFundID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daCashDrawers
        '
        Me.daCashDrawers.DeleteCommand = Me.SqlDeleteCommand6
        Me.daCashDrawers.InsertCommand = Me.SqlInsertCommand6
        Me.daCashDrawers.SelectCommand = Me.SqlSelectCommand6
        Me.daCashDrawers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CashDrawers", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CashDrawerID", "CashDrawerID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("LedgerReference", "LedgerReference"), New System.Data.Common.DataColumnMapping("KioskFolder", "KioskFolder"), New System.Data.Common.DataColumnMapping("KioskLastTransaction", "KioskLastTransaction"), New System.Data.Common.DataColumnMapping("IsKiosk", "IsKiosk"), New System.Data.Common.DataColumnMapping("BankingFee", "BankingFee"), New System.Data.Common.DataColumnMapping("BankingFeeFundID", "BankingFeeFundID"), New System.Data.Common.DataColumnMapping("PettyCashDrawer", "PettyCashDrawer"), New System.Data.Common.DataColumnMapping("BankAccountID", "BankAccountID"), New System.Data.Common.DataColumnMapping("KioskCode", "KioskCode"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("LastUncountedReceiptPrint", "LastUncountedReceiptPrint"), New System.Data.Common.DataColumnMapping("AllowedUserID", "AllowedUserID"), New System.Data.Common.DataColumnMapping("BookingKioskStatus", "BookingKioskStatus"), New System.Data.Common.DataColumnMapping("MinAmtForBankingFee", "MinAmtForBankingFee"), New System.Data.Common.DataColumnMapping("SecondBankingFee", "SecondBankingFee"), New System.Data.Common.DataColumnMapping("SecondBankingFeeFundID", "SecondBankingFeeFundID"), New System.Data.Common.DataColumnMapping("BondFee", "BondFee"), New System.Data.Common.DataColumnMapping("BondFeeFundID", "BondFeeFundID"), New System.Data.Common.DataColumnMapping("BondFeeEnabled", "BondFeeEnabled")})})
        Me.daCashDrawers.UpdateCommand = Me.SqlUpdateCommand6
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT PricingID, ProductID, PriceListID, ResidentPrice, SitePrice, TaxRate, Mark" & _
        "upPercent, IsActive, IsTaxable, PickList, CommissionableAmount, ExemptAmount, Is" & _
        "AutoPrice, IsIndigent, OutOfStock, UserID, DateChanged, TaxRate2, TaxRate3, TaxR" & _
        "ate4, IsTaxable2, IsTaxable3, IsTaxable4, Mass, Volume, IsActiveWeb, WebPrice FR" & _
        "OM ProductPricing"
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO ProductPricing(ProductID, PriceListID, ResidentPrice, SitePrice, TaxR" & _
        "ate, MarkupPercent, IsActive, IsTaxable, PickList, CommissionableAmount, ExemptA" & _
        "mount, IsAutoPrice, IsIndigent, OutOfStock, UserID, DateChanged, TaxRate2, TaxRa" & _
        "te3, TaxRate4, IsTaxable2, IsTaxable3, IsTaxable4, Mass, Volume, IsActiveWeb, We" & _
        "bPrice) VALUES (@ProductID, @PriceListID, @ResidentPrice, @SitePrice, @TaxRate, " & _
        "@MarkupPercent, @IsActive, @IsTaxable, @PickList, @CommissionableAmount, @ExemptA" & _
        "mount, @IsAutoPrice, @IsIndigent, @OutOfStock, @UserID, @DateChanged, @TaxRate2," & _
        " @TaxRate3, @TaxRate4, @IsTaxable2, @IsTaxable3, @IsTaxable4, @Mass, @Volume, @Is" & _
        "ActiveWeb, @WebPrice); SELECT PricingID, ProductID, PriceListID, ResidentPrice, S" & _
        "itePrice, TaxRate, MarkupPercent, IsActive, IsTaxable, PickList, CommissionableA" & _
        "mount, ExemptAmount, IsAutoPrice, IsIndigent, OutOfStock, UserID, DateChanged, T" & _
        "axRate2, TaxRate3, TaxRate4, IsTaxable2, IsTaxable3, IsTaxable4, Mass, Volume, Is" & _
        "ActiveWeb, WebPrice FROM ProductPricing WHERE (PricingID = @@IDENTITY)"
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PriceListID", System.Data.SqlDbType.Int, 4, "PriceListID"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentPrice", System.Data.SqlDbType.Int, 4, "ResidentPrice"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SitePrice", System.Data.SqlDbType.Int, 4, "SitePrice"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MarkupPercent", System.Data.SqlDbType.Int, 4, "MarkupPercent"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxable", System.Data.SqlDbType.Bit, 1, "IsTaxable"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PickList", System.Data.SqlDbType.Int, 4, "PickList"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommissionableAmount", System.Data.SqlDbType.Int, 4, "CommissionableAmount"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExemptAmount", System.Data.SqlDbType.Int, 4, "ExemptAmount"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoPrice", System.Data.SqlDbType.Bit, 1, "IsAutoPrice"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIndigent", System.Data.SqlDbType.Bit, 1, "IsIndigent"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OutOfStock", System.Data.SqlDbType.Bit, 1, "OutOfStock"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate2", System.Data.SqlDbType.Int, 4, "TaxRate2"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate3", System.Data.SqlDbType.Int, 4, "TaxRate3"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate4", System.Data.SqlDbType.Int, 4, "TaxRate4"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxable2", System.Data.SqlDbType.Bit, 1, "IsTaxable2"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxable3", System.Data.SqlDbType.Bit, 1, "IsTaxable3"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxable4", System.Data.SqlDbType.Bit, 1, "IsTaxable4"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Mass", System.Data.SqlDbType.Int, 4, "Mass"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Volume", System.Data.SqlDbType.Int, 4, "Volume"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveWeb", System.Data.SqlDbType.Bit, 1, "IsActiveWeb"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WebPrice", System.Data.SqlDbType.Int, 4, "WebPrice"))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "UPDATE ProductPricing SET ProductID = @ProductID, PriceListID = @PriceListID, Res" & _
        "identPrice = @ResidentPrice, SitePrice = @SitePrice, TaxRate = @TaxRate, Markup" & _
        "Percent = @MarkupPercent, IsActive = @IsActive, IsTaxable = @IsTaxable, PickList" & _
        " = @PickList, CommissionableAmount = @CommissionableAmount, ExemptAmount = @Exem" & _
        "ptAmount, IsAutoPrice = @IsAutoPrice, IsIndigent = @IsIndigent, OutOfStock = @Ou" & _
        "tOfStock, UserID = @UserID, DateChanged = @DateChanged, TaxRate2 = @TaxRate2, Ta" & _
        "xRate3 = @TaxRate3, TaxRate4 = @TaxRate4, IsTaxable2 = @IsTaxable2, IsTaxable3 = " & _
        "@IsTaxable3, IsTaxable4 = @IsTaxable4, Mass = @Mass, Volume = @Volume, IsActiveW" & _
        "eb = @IsActiveWeb, WebPrice = @WebPrice WHERE (PricingID = @Original_PricingID) " & _
        "AND (CommissionableAmount = @Original_CommissionableAmount) AND (DateChanged = @" & _
        "Original_DateChanged) AND (ExemptAmount = @Original_ExemptAmount) AND (IsActive " & _
        "= @Original_IsActive) AND (IsActiveWeb = @Original_IsActiveWeb) AND (IsAutoPrice" & _
        " = @Original_IsAutoPrice) AND (IsIndigent = @Original_IsIndigent) AND (IsTaxable " & _
        "= @Original_IsTaxable) AND (IsTaxable2 = @Original_IsTaxable2) AND (IsTaxable3 = " & _
        "@Original_IsTaxable3) AND (IsTaxable4 = @Original_IsTaxable4) AND (MarkupPercent" & _
        " = @Original_MarkupPercent) AND (Mass = @Original_Mass) AND (OutOfStock = @Origin" & _
        "al_OutOfStock) AND (PickList = @Original_PickList) AND (PriceListID = @Original_" & _
        "PriceListID) AND (ProductID = @Original_ProductID) AND (ResidentPrice = @Origina" & _
        "l_ResidentPrice) AND (SitePrice = @Original_SitePrice) AND (TaxRate = @Original_" & _
        "TaxRate) AND (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3)" & _
        " AND (TaxRate4 = @Original_TaxRate4) AND (UserID = @Original_UserID) AND (Volume " & _
        "= @Original_Volume) AND (WebPrice = @Original_WebPrice); SELECT PricingID, Produc" & _
        "tID, PriceListID, ResidentPrice, SitePrice, TaxRate, MarkupPercent, IsActive, IsT" & _
        "axable, PickList, CommissionableAmount, ExemptAmount, IsAutoPrice, IsIndigent, Ou" & _
        "tOfStock, UserID, DateChanged, TaxRate2, TaxRate3, TaxRate4, IsTaxable2, IsTaxabl" & _
        "e3, IsTaxable4, Mass, Volume, IsActiveWeb, WebPrice FROM ProductPricing WHERE (Pr" & _
        "icingID = @PricingID)"
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PriceListID", System.Data.SqlDbType.Int, 4, "PriceListID"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentPrice", System.Data.SqlDbType.Int, 4, "ResidentPrice"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SitePrice", System.Data.SqlDbType.Int, 4, "SitePrice"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MarkupPercent", System.Data.SqlDbType.Int, 4, "MarkupPercent"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxable", System.Data.SqlDbType.Bit, 1, "IsTaxable"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PickList", System.Data.SqlDbType.Int, 4, "PickList"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommissionableAmount", System.Data.SqlDbType.Int, 4, "CommissionableAmount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExemptAmount", System.Data.SqlDbType.Int, 4, "ExemptAmount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoPrice", System.Data.SqlDbType.Bit, 1, "IsAutoPrice"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIndigent", System.Data.SqlDbType.Bit, 1, "IsIndigent"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OutOfStock", System.Data.SqlDbType.Bit, 1, "OutOfStock"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate2", System.Data.SqlDbType.Int, 4, "TaxRate2"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate3", System.Data.SqlDbType.Int, 4, "TaxRate3"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate4", System.Data.SqlDbType.Int, 4, "TaxRate4"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxable2", System.Data.SqlDbType.Bit, 1, "IsTaxable2"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxable3", System.Data.SqlDbType.Bit, 1, "IsTaxable3"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxable4", System.Data.SqlDbType.Bit, 1, "IsTaxable4"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Mass", System.Data.SqlDbType.Int, 4, "Mass"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Volume", System.Data.SqlDbType.Int, 4, "Volume"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveWeb", System.Data.SqlDbType.Bit, 1, "IsActiveWeb"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WebPrice", System.Data.SqlDbType.Int, 4, "WebPrice"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PricingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PricingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommissionableAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionableAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExemptAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExemptAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveWeb", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveWeb", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoPrice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIndigent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIndigent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxable", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxable2", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxable2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxable3", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxable3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxable4", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxable4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MarkupPercent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MarkupPercent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Mass", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Mass", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OutOfStock", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OutOfStock", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PickList", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PickList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriceListID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SitePrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SitePrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Volume", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Volume", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WebPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WebPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PricingID", System.Data.SqlDbType.Int, 4, "PricingID"))
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM ProductPricing WHERE (PricingID = @Original_PricingID) AND (Commissio" & _
        "nableAmount = @Original_CommissionableAmount) AND (DateChanged = @Original_DateC" & _
        "hanged) AND (ExemptAmount = @Original_ExemptAmount) AND (IsActive = @Original_Is" & _
        "Active) AND (IsActiveWeb = @Original_IsActiveWeb) AND (IsAutoPrice = @Original_I" & _
        "sAutoPrice) AND (IsIndigent = @Original_IsIndigent) AND (IsTaxable = @Original_Is" & _
        "Taxable) AND (IsTaxable2 = @Original_IsTaxable2) AND (IsTaxable3 = @Original_IsT" & _
        "axable3) AND (IsTaxable4 = @Original_IsTaxable4) AND (MarkupPercent = @Original_" & _
        "MarkupPercent) AND (Mass = @Original_Mass) AND (OutOfStock = @Original_OutOfStoc" & _
        "k) AND (PickList = @Original_PickList) AND (PriceListID = @Original_PriceListID)" & _
        " AND (ProductID = @Original_ProductID) AND (ResidentPrice = @Original_ResidentPri" & _
        "ce) AND (SitePrice = @Original_SitePrice) AND (TaxRate = @Original_TaxRate) AND (" & _
        "TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4" & _
        " = @Original_TaxRate4) AND (UserID = @Original_UserID) AND (Volume = @Original_V" & _
        "olume) AND (WebPrice = @Original_WebPrice)"
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PricingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PricingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommissionableAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionableAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExemptAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExemptAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveWeb", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveWeb", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoPrice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIndigent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIndigent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxable", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxable2", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxable2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxable3", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxable3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxable4", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxable4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MarkupPercent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MarkupPercent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Mass", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Mass", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OutOfStock", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OutOfStock", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PickList", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PickList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriceListID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SitePrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SitePrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Volume", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Volume", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WebPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WebPrice", System.Data.DataRowVersion.Original, Nothing))
        '
        'daProductPricing
        '
        Me.daProductPricing.DeleteCommand = Me.SqlDeleteCommand1
        Me.daProductPricing.InsertCommand = Me.SqlInsertCommand1
        Me.daProductPricing.SelectCommand = Me.SqlSelectCommand1
        Me.daProductPricing.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProductPricing", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PricingID", "PricingID"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("PriceListID", "PriceListID"), New System.Data.Common.DataColumnMapping("ResidentPrice", "ResidentPrice"), New System.Data.Common.DataColumnMapping("SitePrice", "SitePrice"), New System.Data.Common.DataColumnMapping("TaxRate", "TaxRate"), New System.Data.Common.DataColumnMapping("MarkupPercent", "MarkupPercent"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("IsTaxable", "IsTaxable"), New System.Data.Common.DataColumnMapping("PickList", "PickList"), New System.Data.Common.DataColumnMapping("CommissionableAmount", "CommissionableAmount"), New System.Data.Common.DataColumnMapping("ExemptAmount", "ExemptAmount"), New System.Data.Common.DataColumnMapping("IsAutoPrice", "IsAutoPrice"), New System.Data.Common.DataColumnMapping("IsIndigent", "IsIndigent"), New System.Data.Common.DataColumnMapping("OutOfStock", "OutOfStock"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("TaxRate2", "TaxRate2"), New System.Data.Common.DataColumnMapping("TaxRate3", "TaxRate3"), New System.Data.Common.DataColumnMapping("TaxRate4", "TaxRate4"), New System.Data.Common.DataColumnMapping("IsTaxable2", "IsTaxable2"), New System.Data.Common.DataColumnMapping("IsTaxable3", "IsTaxable3"), New System.Data.Common.DataColumnMapping("IsTaxable4", "IsTaxable4"), New System.Data.Common.DataColumnMapping("Mass", "Mass"), New System.Data.Common.DataColumnMapping("Volume", "Volume"), New System.Data.Common.DataColumnMapping("IsActiveWeb", "IsActiveWeb"), New System.Data.Common.DataColumnMapping("WebPrice", "WebPrice")})})
        Me.daProductPricing.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlSelectCommand24
        '
        Me.SqlSelectCommand24.CommandText = "SELECT InvoiceDetailID, SaleEntityID, OrderEntityID, ProductID, QtyShipped, QtyOrd" & _
        "ered, QtyCredited, InvoiceID, ResidentPrice, VendorPrice, TaxRate, SubTotalAmoun" & _
        "t, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, BalanceAfter, QtyPendi" & _
        "ngCredit, CreditInvoiceID, ProductGroupID, DateFinalized, CreditLineMessage, Sal" & _
        "eLocation1, HHReceiptNumber, UserID, CustomerSIteID, CommissionExemptAmount, Tax" & _
        "Rate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, RemoteEntityID, C" & _
        "reditReason, IsWebOrder FROM InvoiceDetails"
        '
        'SqlInsertCommand24
        '
        Me.SqlInsertCommand24.CommandText = "INSERT INTO InvoiceDetails(SaleEntityID, OrderEntityID, ProductID, QtyShipped, Qt" & _
        "yOrdered, QtyCredited, InvoiceID, ResidentPrice, VendorPrice, TaxRate, SubTotalA" & _
        "mount, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, BalanceAfter, QtyP" & _
        "endingCredit, CreditInvoiceID, ProductGroupID, DateFinalized, CreditLineMessage," & _
        " SaleLocation1, HHReceiptNumber, UserID, CustomerSIteID, CommissionExemptAmount," & _
        " TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, RemoteEntityI" & _
        "D, CreditReason, IsWebOrder) VALUES (@SaleEntityID, @OrderEntityID, @ProductID, " & _
        "@QtyShipped, @QtyOrdered, @QtyCredited, @InvoiceID, @ResidentPrice, @VendorPrice" & _
        ", @TaxRate, @SubTotalAmount, @TaxAmount, @TotalAmount, @LineMessage, @ProductOrd" & _
        "erCode, @BalanceAfter, @QtyPendingCredit, @CreditInvoiceID, @ProductGroupID, @Da" & _
        "teFinalized, @CreditLineMessage, @SaleLocation1, @HHReceiptNumber, @UserID, @Cus" & _
        "tomerSIteID, @CommissionExemptAmount, @TaxRate2, @TaxRate3, @TaxRate4, @TaxAmoun" & _
        "t2, @TaxAmount3, @TaxAmount4, @RemoteEntityID, @CreditReason, @IsWebOrder); SELEC" & _
        "T InvoiceDetailID, SaleEntityID, OrderEntityID, ProductID, QtyShipped, QtyOrdered" & _
        ", QtyCredited, InvoiceID, ResidentPrice, VendorPrice, TaxRate, SubTotalAmount, Ta" & _
        "xAmount, TotalAmount, LineMessage, ProductOrderCode, BalanceAfter, QtyPendingCred" & _
        "it, CreditInvoiceID, ProductGroupID, DateFinalized, CreditLineMessage, SaleLocati" & _
        "on1, HHReceiptNumber, UserID, CustomerSIteID, CommissionExemptAmount, TaxRate2, T" & _
        "axRate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, RemoteEntityID, CreditReas" & _
        "on, IsWebOrder FROM InvoiceDetails WHERE (InvoiceDetailID = @@IDENTITY)"
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SaleEntityID", System.Data.SqlDbType.Int, 4, "SaleEntityID"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderEntityID", System.Data.SqlDbType.Int, 4, "OrderEntityID"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyShipped", System.Data.SqlDbType.Int, 4, "QtyShipped"))
    End Sub

#End Region

End Class
