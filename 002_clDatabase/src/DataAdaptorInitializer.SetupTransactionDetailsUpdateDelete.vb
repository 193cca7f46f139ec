Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart24()
        '
        'SqlUpdateCommand17
        '
        Me.SqlUpdateCommand17.CommandText = "UPDATE TransactionDetails SET TransactionID = @TransactionID, Qty1 = @Qty1, Qty2 = @Qty2, " & _
            "Qty5 = @Qty5, Qty10 = @Qty10, Qty20 = @Qty20, Qty50 = @Qty50, Qty100 = @Qty100, " & _
            "TaxAmount = @TaxAmount, TaxClrAmount = @TaxClrAmount, IsIndigent = @IsIndigent, " & _
            "TaxCreditAmount = @TaxCreditAmount, CaseNumber = @CaseNumber, IsCancelled = @IsCancelled, " & _
            "Condition1 = @Condition1, Condition2 = @Condition2, Condition3 = @Condition3, " & _
            "CustomCondition = @CustomCondition, CourtDate = @CourtDate, CourtContactID = @CourtContactID, " & _
            "AddItemNumber = @AddItemNumber, BondStatus = @BondStatus, WarrantNumber = @WarrantNumber, " & _
            "CitationNumber = @CitationNumber, ArrestNumber = @ArrestNumber, DisburseTransactionID = @DisburseTransactionID, " & _
            "IgnoreBondRelease = @IgnoreBondRelease, Qty1Cent = @Qty1Cent, Qty5Cent = @Qty5Cent, " & _
            "Qty10Cent = @Qty10Cent, Qty25Cent = @Qty25Cent, Qty100Cent = @Qty100Cent, " & _
            "DepositorName = @DepositorName, DepositorAddress = @DepositorAddress, CaseClosed = @CaseClosed, " & _
            "BondFeeAmount = @BondFeeAmount, BondFeeCollected = @BondFeeCollected, CauseNumber = @CauseNumber, " & _
            "BusAddress = @BusAddress, BusCity = @BusCity, BusState = @BusState, BusZipCode = @BusZipCode, " & _
            "VendorID = @VendorID, Courtroom = @Courtroom, BankingFee = @BankingFee, StateID = @StateID, " & _
            "SocialSecurityNumber = @SocialSecurityNumber, InstitutionName = @InstitutionName, IsExported = @IsExported, " & _
            "PayPeriodStartDate = @PayPeriodStartDate, PayPeriodEndDate = @PayPeriodEndDate, PayrollDaysPaid = @PayrollDaysPaid, " & _
            "HoldRemoveDate = @HoldRemoveDate, TargetBankAccountID = @TargetBankAccountID, PayrollHoursPaid = @PayrollHoursPaid, " & _
            "PayrollOTHoursPaid = @PayrollOTHoursPaid, PayrollBonusPaid = @PayrollBonusPaid, BondPercentDeposit = @BondPercentDeposit, " & _
            "BondOffenseDate = @BondOffenseDate, SignatureGuid = @SignatureGuid, Qty50Cent = @Qty50Cent, Printed = @Printed, " & _
            "InitialCollectBalance = @InitialCollectBalance, DebtNumber = @DebtNumber, RedirectEntityId = @RedirectEntityId, " & _
            "AchFundingTransID = @AchFundingTransID, RefundedBondID = @RefundedBondID, BondRefundAmount = @BondRefundAmount, " & _
            "RemoteLoadTransID = @RemoteLoadTransID, SecondBankingFee = @SecondBankingFee, BookingID = @BookingID, " & _
            "SecondBondFeeAmount = @SecondBondFeeAmount, SecondBondFeeCollected = @SecondBondFeeCollected, " & _
            "RemittanceTransID = @RemittanceTransID, PaymentPlanID = @PaymentPlanID, ScheduledPaymentDate = @ScheduledPaymentDate, " & _
            "SettlementPullFundingID = @SettlementPullFundingID, SettlementSendFundingID = @SettlementSendFundingID, " & _
            "IsConfirmed = @IsConfirmed, ExportBatchDate = @ExportBatchDate, IsCollect = @IsCollect, RemoteEntityID = @RemoteEntityID, " & _
            "PostingID = @PostingID, DepositorPhone = @DepositorPhone, DepositorZip = @DepositorZip, " & _
            "GrossAmount = @GrossAmount, SubType = @SubType " & _
            "WHERE (TransactionDetailID = @Original_TransactionDetailID) AND (AchFundingTransID = @Original_AchFundingTransID) AND " & _
            "(AddItemNumber = @Original_AddItemNumber) AND (ArrestNumber = @Original_ArrestNumber) AND " & _
            "(BankingFee = @Original_BankingFee) AND (BondFeeAmount = @Original_BondFeeAmount) AND " & _
            "(BondFeeCollected = @Original_BondFeeCollected) AND (BondOffenseDate = @Original_BondOffenseDate) AND " & _
            "(BondPercentDeposit = @Original_BondPercentDeposit) AND (BondRefundAmount = @Original_BondRefundAmount) AND " & _
            "(BondStatus = @Original_BondStatus) AND (BookingID = @Original_BookingID) AND " & _
            "(BusAddress = @Original_BusAddress) AND (BusCity = @Original_BusCity) AND " & _
            "(BusState = @Original_BusState) AND (BusZipCode = @Original_BusZipCode) AND " & _
            "(CaseClosed = @Original_CaseClosed) AND (CaseNumber = @Original_CaseNumber) AND " & _
            "(CauseNumber = @Original_CauseNumber) AND (CitationNumber = @Original_CitationNumber) AND " & _
            "(Condition1 = @Original_Condition1) AND (Condition2 = @Original_Condition2) AND " & _
            "(Condition3 = @Original_Condition3) AND (CourtContactID = @Original_CourtContactID) AND " & _
            "(CourtDate = @Original_CourtDate) AND (Courtroom = @Original_Courtroom) AND " & _
            "(CustomCondition = @Original_CustomCondition) AND (DebtNumber = @Original_DebtNumber) AND " & _
            "(DepositorAddress = @Original_DepositorAddress) AND (DepositorName = @Original_DepositorName) AND " & _
            "(DepositorPhone = @Original_DepositorPhone) AND (DepositorZip = @Original_DepositorZip) AND " & _
            "(DisburseTransactionID = @Original_DisburseTransactionID) AND (ExportBatchDate = @Original_ExportBatchDate) AND " & _
            "(GrossAmount = @Original_GrossAmount) AND (HoldRemoveDate = @Original_HoldRemoveDate) AND " & _
            "(IgnoreBondRelease = @Original_IgnoreBondRelease) AND (InitialCollectBalance = @Original_InitialCollectBalance) AND " & _
            "(InstitutionName = @Original_InstitutionName) AND (IsCancelled = @Original_IsCancelled) AND " & _
            "(IsCollect = @Original_IsCollect) AND (IsConfirmed = @Original_IsConfirmed) AND " & _
            "(IsExported = @Original_IsExported) AND (IsIndigent = @Original_IsIndigent) AND " & _
            "(PayPeriodEndDate = @Original_PayPeriodEndDate) AND (PayPeriodStartDate = @Original_PayPeriodStartDate) AND " & _
            "(PaymentPlanID = @Original_PaymentPlanID) AND (PayrollBonusPaid = @Original_PayrollBonusPaid) AND " & _
            "(PayrollDaysPaid = @Original_PayrollDaysPaid) AND (PayrollHoursPaid = @Original_PayrollHoursPaid) AND " & _
            "(PayrollOTHoursPaid = @Original_PayrollOTHoursPaid) AND (PostingID = @Original_PostingID) AND " & _
            "(Printed = @Original_Printed) AND (Qty1 = @Original_Qty1) AND (Qty10 = @Original_Qty10) AND " & _
            "(Qty100 = @Original_Qty100) AND (Qty100Cent = @Original_Qty100Cent) AND (Qty10Cent = @Original_Qty10Cent) AND " & _
            "(Qty1Cent = @Original_Qty1Cent) AND (Qty2 = @Original_Qty2) AND (Qty20 = @Original_Qty20) AND " & _
            "(Qty25Cent = @Original_Qty25Cent) AND (Qty5 = @Original_Qty5) AND (Qty50 = @Original_Qty50) AND " & _
            "(Qty50Cent = @Original_Qty50Cent) AND (Qty5Cent = @Original_Qty5Cent) AND " & _
            "(RedirectEntityId = @Original_RedirectEntityId) AND (RefundedBondID = @Original_RefundedBondID) AND " & _
            "(RemittanceTransID = @Original_RemittanceTransID) AND (RemoteEntityID = @Original_RemoteEntityID) AND " & _
            "(RemoteLoadTransID = @Original_RemoteLoadTransID) AND (ScheduledPaymentDate = @Original_ScheduledPaymentDate) AND " & _
            "(SecondBankingFee = @Original_SecondBankingFee) AND (SecondBondFeeAmount = @Original_SecondBondFeeAmount) AND " & _
            "(SecondBondFeeCollected = @Original_SecondBondFeeCollected) AND (SettlementPullFundingID = @Original_SettlementPullFundingID) AND " & _
            "(SettlementSendFundingID = @Original_SettlementSendFundingID) AND (SignatureGuid = @Original_SignatureGuid) AND " & _
            "(SocialSecurityNumber = @Original_SocialSecurityNumber) AND (StateID = @Original_StateID) AND " & _
            "(SubType = @Original_SubType) AND (TargetBankAccountID = @Original_TargetBankAccountID) AND " & _
            "(TaxAmount = @Original_TaxAmount) AND (TaxClrAmount = @Original_TaxClrAmount) AND " & _
            "(TaxCreditAmount = @Original_TaxCreditAmount) AND (TransactionID = @Original_TransactionID) AND " & _
            "(VendorID = @Original_VendorID) AND (WarrantNumber = @Original_WarrantNumber); " & _
            "SELECT TransactionDetailID, TransactionID, Qty1, Qty2, Qty5, Qty10, Qty20, Qty50, Qty100, TaxAmount, TaxClrAmount, " & _
            "IsIndigent, TaxCreditAmount, CaseNumber, IsCancelled, Condition1, Condition2, Condition3, CustomCondition, " & _
            "CourtDate, CourtContactID, AddItemNumber, BondStatus, WarrantNumber, CitationNumber, ArrestNumber, " & _
            "DisburseTransactionID, IgnoreBondRelease, Qty1Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qty100Cent, " & _
            "DepositorName, DepositorAddress, CaseClosed, BondFeeAmount, BondFeeCollected, CauseNumber, BusAddress, " & _
            "BusCity, BusState, BusZipCode, VendorID, Courtroom, BankingFee, StateID, SocialSecurityNumber, " & _
            "InstitutionName, IsExported, PayPeriodStartDate, PayPeriodEndDate, PayrollDaysPaid, HoldRemoveDate, " & _
            "TargetBankAccountID, PayrollHoursPaid, PayrollOTHoursPaid, PayrollBonusPaid, BondPercentDeposit, " & _
            "BondOffenseDate, SignatureGuid, Qty50Cent, Printed, InitialCollectBalance, DebtNumber, RedirectEntityId, " & _
            "AchFundingTransID, RefundedBondID, BondRefundAmount, RemoteLoadTransID, SecondBankingFee, BookingID, " & _
            "SecondBondFeeAmount, SecondBondFeeCollected, RemittanceTransID, PaymentPlanID, ScheduledPaymentDate, " & _
            "SettlementPullFundingID, SettlementSendFundingID, IsConfirmed, ExportBatchDate, IsCollect, RemoteEntityID, " & _
            "PostingID, DepositorPhone, DepositorZip, GrossAmount, SubType FROM TransactionDetails " & _
            "WHERE (TransactionDetailID = @TransactionDetailID)"
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1", System.Data.SqlDbType.Int, 4, "Qty1"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty2", System.Data.SqlDbType.Int, 4, "Qty2"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5", System.Data.SqlDbType.Int, 4, "Qty5"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10", System.Data.SqlDbType.Int, 4, "Qty10"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty20", System.Data.SqlDbType.Int, 4, "Qty20"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50", System.Data.SqlDbType.Int, 4, "Qty50"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100", System.Data.SqlDbType.Int, 4, "Qty100"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount", System.Data.SqlDbType.Int, 4, "TaxAmount"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxClrAmount", System.Data.SqlDbType.Int, 4, "TaxClrAmount"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIndigent", System.Data.SqlDbType.Bit, 1, "IsIndigent"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxCreditAmount", System.Data.SqlDbType.Int, 4, "TaxCreditAmount"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CaseNumber", System.Data.SqlDbType.VarChar, 63, "CaseNumber"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCancelled", System.Data.SqlDbType.Bit, 1, "IsCancelled"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Condition1", System.Data.SqlDbType.Bit, 1, "Condition1"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Condition2", System.Data.SqlDbType.Bit, 1, "Condition2"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Condition3", System.Data.SqlDbType.Bit, 1, "Condition3"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomCondition", System.Data.SqlDbType.VarChar, 255, "CustomCondition"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CourtDate", System.Data.SqlDbType.DateTime, 8, "CourtDate"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CourtContactID", System.Data.SqlDbType.Int, 4, "CourtContactID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AddItemNumber", System.Data.SqlDbType.VarChar, 50, "AddItemNumber"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondStatus", System.Data.SqlDbType.Int, 4, "BondStatus"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WarrantNumber", System.Data.SqlDbType.VarChar, 63, "WarrantNumber"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CitationNumber", System.Data.SqlDbType.VarChar, 63, "CitationNumber"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ArrestNumber", System.Data.SqlDbType.VarChar, 63, "ArrestNumber"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisburseTransactionID", System.Data.SqlDbType.Int, 4, "DisburseTransactionID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IgnoreBondRelease", System.Data.SqlDbType.Bit, 1, "IgnoreBondRelease"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1Cent", System.Data.SqlDbType.SmallInt, 2, "Qty1Cent"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5Cent", System.Data.SqlDbType.SmallInt, 2, "Qty5Cent"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10Cent", System.Data.SqlDbType.SmallInt, 2, "Qty10Cent"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty25Cent", System.Data.SqlDbType.SmallInt, 2, "Qty25Cent"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100Cent", System.Data.SqlDbType.SmallInt, 2, "Qty100Cent"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorName", System.Data.SqlDbType.VarChar, 35, "DepositorName"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorAddress", System.Data.SqlDbType.VarChar, 75, "DepositorAddress"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CaseClosed", System.Data.SqlDbType.Bit, 1, "CaseClosed"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFeeAmount", System.Data.SqlDbType.Int, 4, "BondFeeAmount"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFeeCollected", System.Data.SqlDbType.Int, 4, "BondFeeCollected"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CauseNumber", System.Data.SqlDbType.VarChar, 63, "CauseNumber"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusAddress", System.Data.SqlDbType.VarChar, 50, "BusAddress"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusCity", System.Data.SqlDbType.VarChar, 50, "BusCity"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusState", System.Data.SqlDbType.VarChar, 20, "BusState"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusZipCode", System.Data.SqlDbType.VarChar, 15, "BusZipCode"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorID", System.Data.SqlDbType.VarChar, 10, "VendorID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Courtroom", System.Data.SqlDbType.VarChar, 50, "Courtroom"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankingFee", System.Data.SqlDbType.Int, 4, "BankingFee"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StateID", System.Data.SqlDbType.VarChar, 50, "StateID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SocialSecurityNumber", System.Data.SqlDbType.VarChar, 50, "SocialSecurityNumber"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InstitutionName", System.Data.SqlDbType.VarChar, 50, "InstitutionName"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExported", System.Data.SqlDbType.Bit, 1, "IsExported"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayPeriodStartDate", System.Data.SqlDbType.DateTime, 8, "PayPeriodStartDate"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayPeriodEndDate", System.Data.SqlDbType.DateTime, 8, "PayPeriodEndDate"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollDaysPaid", System.Data.SqlDbType.Int, 4, "PayrollDaysPaid"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HoldRemoveDate", System.Data.SqlDbType.DateTime, 8, "HoldRemoveDate"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TargetBankAccountID", System.Data.SqlDbType.Int, 4, "TargetBankAccountID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollHoursPaid", System.Data.SqlDbType.Int, 4, "PayrollHoursPaid"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollOTHoursPaid", System.Data.SqlDbType.Int, 4, "PayrollOTHoursPaid"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollBonusPaid", System.Data.SqlDbType.Int, 4, "PayrollBonusPaid"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondPercentDeposit", System.Data.SqlDbType.Bit, 1, "BondPercentDeposit"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondOffenseDate", System.Data.SqlDbType.DateTime, 8, "BondOffenseDate"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SignatureGuid", System.Data.SqlDbType.VarChar, 36, "SignatureGuid"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50Cent", System.Data.SqlDbType.Int, 4, "Qty50Cent"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Printed", System.Data.SqlDbType.Bit, 1, "Printed"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InitialCollectBalance", System.Data.SqlDbType.Int, 4, "InitialCollectBalance"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebtNumber", System.Data.SqlDbType.VarChar, 100, "DebtNumber"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RedirectEntityId", System.Data.SqlDbType.Int, 4, "RedirectEntityId"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AchFundingTransID", System.Data.SqlDbType.Int, 4, "AchFundingTransID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RefundedBondID", System.Data.SqlDbType.Int, 4, "RefundedBondID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondRefundAmount", System.Data.SqlDbType.Int, 4, "BondRefundAmount"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteLoadTransID", System.Data.SqlDbType.VarChar, 50, "RemoteLoadTransID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBankingFee", System.Data.SqlDbType.Int, 4, "SecondBankingFee"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingID", System.Data.SqlDbType.VarChar, 20, "BookingID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBondFeeAmount", System.Data.SqlDbType.Int, 4, "SecondBondFeeAmount"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBondFeeCollected", System.Data.SqlDbType.Int, 4, "SecondBondFeeCollected"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemittanceTransID", System.Data.SqlDbType.Int, 4, "RemittanceTransID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PaymentPlanID", System.Data.SqlDbType.Int, 4, "PaymentPlanID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ScheduledPaymentDate", System.Data.SqlDbType.DateTime, 8, "ScheduledPaymentDate"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SettlementPullFundingID", System.Data.SqlDbType.Int, 4, "SettlementPullFundingID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SettlementSendFundingID", System.Data.SqlDbType.Int, 4, "SettlementSendFundingID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsConfirmed", System.Data.SqlDbType.Bit, 1, "IsConfirmed"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExportBatchDate", System.Data.SqlDbType.DateTime, 8, "ExportBatchDate"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCollect", System.Data.SqlDbType.Bit, 1, "IsCollect"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteEntityID", System.Data.SqlDbType.Int, 4, "RemoteEntityID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PostingID", System.Data.SqlDbType.Int, 4, "PostingID"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorPhone", System.Data.SqlDbType.VarChar, 25, "DepositorPhone"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorZip", System.Data.SqlDbType.VarChar, 15, "DepositorZip"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GrossAmount", System.Data.SqlDbType.Int, 4, "GrossAmount"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubType", System.Data.SqlDbType.TinyInt, 1, "SubType"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AchFundingTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AchFundingTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AddItemNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddItemNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ArrestNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArrestNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFeeAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFeeAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFeeCollected", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFeeCollected", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondOffenseDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondOffenseDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondPercentDeposit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondPercentDeposit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondRefundAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondRefundAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BookingID", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BookingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusAddress", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusCity", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusState", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusState", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusZipCode", System.Data.SqlDbType.VarChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusZipCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CaseClosed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CaseClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CaseNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CaseNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CauseNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CauseNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CitationNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CitationNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Condition1", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Condition1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Condition2", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Condition2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Condition3", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Condition3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CourtContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CourtContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CourtDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CourtDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Courtroom", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Courtroom", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomCondition", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomCondition", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebtNumber", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebtNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorAddress", System.Data.SqlDbType.VarChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorName", System.Data.SqlDbType.VarChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorPhone", System.Data.SqlDbType.VarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorZip", System.Data.SqlDbType.VarChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorZip", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisburseTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisburseTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExportBatchDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExportBatchDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GrossAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GrossAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HoldRemoveDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HoldRemoveDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IgnoreBondRelease", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IgnoreBondRelease", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InitialCollectBalance", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InitialCollectBalance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InstitutionName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InstitutionName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCancelled", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCancelled", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCollect", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCollect", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsConfirmed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsConfirmed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExported", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExported", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIndigent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIndigent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayPeriodEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPeriodEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayPeriodStartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPeriodStartDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentPlanID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentPlanID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollBonusPaid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollBonusPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollDaysPaid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollDaysPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollHoursPaid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollHoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollOTHoursPaid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollOTHoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Printed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Printed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty20", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty20", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty25Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty25Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50Cent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RedirectEntityId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RedirectEntityId", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RefundedBondID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RefundedBondID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemittanceTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemittanceTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteLoadTransID", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteLoadTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ScheduledPaymentDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ScheduledPaymentDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBondFeeAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBondFeeAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBondFeeCollected", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBondFeeCollected", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SettlementPullFundingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SettlementPullFundingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SettlementSendFundingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SettlementSendFundingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SignatureGuid", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SignatureGuid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SocialSecurityNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SocialSecurityNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StateID", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StateID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubType", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TargetBankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TargetBankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxClrAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxClrAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxCreditAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCreditAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorID", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WarrantNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WarrantNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionDetailID", System.Data.SqlDbType.Int, 4, "TransactionDetailID"))
        '
        'SqlDeleteCommand17
        '
        Me.SqlDeleteCommand17.CommandText = "DELETE FROM TransactionDetails " & _
            "WHERE (TransactionDetailID = @Original_TransactionDetailID) AND (AchFundingTransID = @Original_AchFundingTransID) AND " & _
            "(AddItemNumber = @Original_AddItemNumber) AND (ArrestNumber = @Original_ArrestNumber) AND " & _
            "(BankingFee = @Original_BankingFee) AND (BondFeeAmount = @Original_BondFeeAmount) AND " & _
            "(BondFeeCollected = @Original_BondFeeCollected) AND (BondOffenseDate = @Original_BondOffenseDate) AND " & _
            "(BondPercentDeposit = @Original_BondPercentDeposit) AND (BondRefundAmount = @Original_BondRefundAmount) AND " & _
            "(BondStatus = @Original_BondStatus) AND (BookingID = @Original_BookingID) AND " & _
            "(BusAddress = @Original_BusAddress) AND (BusCity = @Original_BusCity) AND " & _
            "(BusState = @Original_BusState) AND (BusZipCode = @Original_BusZipCode) AND " & _
            "(CaseClosed = @Original_CaseClosed) AND (CaseNumber = @Original_CaseNumber) AND " & _
            "(CauseNumber = @Original_CauseNumber) AND (CitationNumber = @Original_CitationNumber) AND " & _
            "(Condition1 = @Original_Condition1) AND (Condition2 = @Original_Condition2) AND " & _
            "(Condition3 = @Original_Condition3) AND (CourtContactID = @Original_CourtContactID) AND " & _
            "(CourtDate = @Original_CourtDate) AND (Courtroom = @Original_Courtroom) AND " & _
            "(CustomCondition = @Original_CustomCondition) AND (DebtNumber = @Original_DebtNumber) AND " & _
            "(DepositorAddress = @Original_DepositorAddress) AND (DepositorName = @Original_DepositorName) AND " & _
            "(DepositorPhone = @Original_DepositorPhone) AND (DepositorZip = @Original_DepositorZip) AND " & _
            "(DisburseTransactionID = @Original_DisburseTransactionID) AND (ExportBatchDate = @Original_ExportBatchDate) AND " & _
            "(GrossAmount = @Original_GrossAmount) AND (HoldRemoveDate = @Original_HoldRemoveDate) AND " & _
            "(IgnoreBondRelease = @Original_IgnoreBondRelease) AND (InitialCollectBalance = @Original_InitialCollectBalance) AND " & _
            "(InstitutionName = @Original_InstitutionName) AND (IsCancelled = @Original_IsCancelled) AND " & _
            "(IsCollect = @Original_IsCollect) AND (IsConfirmed = @Original_IsConfirmed) AND " & _
            "(IsExported = @Original_IsExported) AND (IsIndigent = @Original_IsIndigent) AND " & _
            "(PayPeriodEndDate = @Original_PayPeriodEndDate) AND (PayPeriodStartDate = @Original_PayPeriodStartDate) AND " & _
            "(PaymentPlanID = @Original_PaymentPlanID) AND (PayrollBonusPaid = @Original_PayrollBonusPaid) AND " & _
            "(PayrollDaysPaid = @Original_PayrollDaysPaid) AND (PayrollHoursPaid = @Original_PayrollHoursPaid) AND " & _
            "(PayrollOTHoursPaid = @Original_PayrollOTHoursPaid) AND (PostingID = @Original_PostingID) AND " & _
            "(Printed = @Original_Printed) AND (Qty1 = @Original_Qty1) AND (Qty10 = @Original_Qty10) AND " & _
            "(Qty100 = @Original_Qty100) AND (Qty100Cent = @Original_Qty100Cent) AND (Qty10Cent = @Original_Qty10Cent) AND " & _
            "(Qty1Cent = @Original_Qty1Cent) AND (Qty2 = @Original_Qty2) AND (Qty20 = @Original_Qty20) AND " & _
            "(Qty25Cent = @Original_Qty25Cent) AND (Qty5 = @Original_Qty5) AND (Qty50 = @Original_Qty50) AND " & _
            "(Qty50Cent = @Original_Qty50Cent) AND (Qty5Cent = @Original_Qty5Cent) AND " & _
            "(RedirectEntityId = @Original_RedirectEntityId) AND (RefundedBondID = @Original_RefundedBondID) AND " & _
            "(RemittanceTransID = @Original_RemittanceTransID) AND (RemoteEntityID = @Original_RemoteEntityID) AND " & _
            "(RemoteLoadTransID = @Original_RemoteLoadTransID) AND (ScheduledPaymentDate = @Original_ScheduledPaymentDate) AND " & _
            "(SecondBankingFee = @Original_SecondBankingFee) AND (SecondBondFeeAmount = @Original_SecondBondFeeAmount) AND " & _
            "(SecondBondFeeCollected = @Original_SecondBondFeeCollected) AND (SettlementPullFundingID = @Original_SettlementPullFundingID) AND " & _
            "(SettlementSendFundingID = @Original_SettlementSendFundingID) AND (SignatureGuid = @Original_SignatureGuid) AND " & _
            "(SocialSecurityNumber = @Original_SocialSecurityNumber) AND (StateID = @Original_StateID) AND " & _
            "(SubType = @Original_SubType) AND (TargetBankAccountID = @Original_TargetBankAccountID) AND " & _
            "(TaxAmount = @Original_TaxAmount) AND (TaxClrAmount = @Original_TaxClrAmount) AND " & _
            "(TaxCreditAmount = @Original_TaxCreditAmount) AND (TransactionID = @Original_TransactionID) AND " & _
            "(VendorID = @Original_VendorID) AND (WarrantNumber = @Original_WarrantNumber)"
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AchFundingTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AchFundingTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AddItemNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddItemNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ArrestNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArrestNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFeeAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFeeAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondFeeCollected", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondFeeCollected", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondOffenseDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondOffenseDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondPercentDeposit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondPercentDeposit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondRefundAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondRefundAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BondStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BondStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BookingID", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BookingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusAddress", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusCity", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusState", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusState", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusZipCode", System.Data.SqlDbType.VarChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusZipCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CaseClosed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CaseClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CaseNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CaseNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CauseNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CauseNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CitationNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CitationNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Condition1", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Condition1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Condition2", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Condition2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Condition3", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Condition3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CourtContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CourtContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CourtDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CourtDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Courtroom", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Courtroom", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomCondition", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomCondition", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebtNumber", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebtNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorAddress", System.Data.SqlDbType.VarChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorName", System.Data.SqlDbType.VarChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorName", System.Data.DataRowVersion.Original, Nothing))
    End Sub

#End Region

End Class
