Option Strict Off
Option Explicit On

Partial Public Class DataAdaptorInitializer
	Inherits System.ComponentModel.Component
	
	'NOTE: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.  Do not modify it
	'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart25()

        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorPhone", System.Data.SqlDbType.VarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorZip", System.Data.SqlDbType.VarChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorZip", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisburseTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisburseTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExportBatchDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExportBatchDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GrossAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GrossAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HoldRemoveDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HoldRemoveDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IgnoreBondRelease", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IgnoreBondRelease", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InitialCollectBalance", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InitialCollectBalance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InstitutionName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InstitutionName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCancelled", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCancelled", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCollect", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCollect", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsConfirmed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsConfirmed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExported", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExported", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIndigent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIndigent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayPeriodEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPeriodEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayPeriodStartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPeriodStartDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentPlanID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentPlanID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollBonusPaid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollBonusPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollDaysPaid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollDaysPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollHoursPaid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollHoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollOTHoursPaid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollOTHoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Printed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Printed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty20", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty20", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty25Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty25Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50Cent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RedirectEntityId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RedirectEntityId", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RefundedBondID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RefundedBondID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemittanceTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemittanceTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteLoadTransID", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteLoadTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ScheduledPaymentDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ScheduledPaymentDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBankingFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBankingFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBondFeeAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBondFeeAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecondBondFeeCollected", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecondBondFeeCollected", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SettlementPullFundingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SettlementPullFundingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SettlementSendFundingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SettlementSendFundingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SignatureGuid", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SignatureGuid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SocialSecurityNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SocialSecurityNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StateID", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StateID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubType", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TargetBankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TargetBankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxClrAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxClrAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxCreditAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCreditAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorID", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WarrantNumber", System.Data.SqlDbType.VarChar, 63, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WarrantNumber", System.Data.DataRowVersion.Original, Nothing))
        '
        'daTransactionDetails
        '
        Me.daTransactionDetails.DeleteCommand = Me.SqlDeleteCommand17
        Me.daTransactionDetails.InsertCommand = Me.SqlInsertCommand17
        Me.daTransactionDetails.SelectCommand = Me.SqlSelectCommand17
        Me.daTransactionDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TransactionDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TransactionDetailID", "TransactionDetailID"), New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("Qty1", "Qty1"), New System.Data.Common.DataColumnMapping("Qty2", "Qty2"), New System.Data.Common.DataColumnMapping("Qty5", "Qty5"), New System.Data.Common.DataColumnMapping("Qty10", "Qty10"), New System.Data.Common.DataColumnMapping("Qty20", "Qty20"), New System.Data.Common.DataColumnMapping("Qty50", "Qty50"), New System.Data.Common.DataColumnMapping("Qty100", "Qty100"), New System.Data.Common.DataColumnMapping("TaxAmount", "TaxAmount"), New System.Data.Common.DataColumnMapping("TaxClrAmount", "TaxClrAmount"), New System.Data.Common.DataColumnMapping("IsIndigent", "IsIndigent"), New System.Data.Common.DataColumnMapping("TaxCreditAmount", "TaxCreditAmount"), New System.Data.Common.DataColumnMapping("CaseNumber", "CaseNumber"), New System.Data.Common.DataColumnMapping("IsCancelled", "IsCancelled"), New System.Data.Common.DataColumnMapping("Condition1", "Condition1"), New System.Data.Common.DataColumnMapping("Condition2", "Condition2"), New System.Data.Common.DataColumnMapping("Condition3", "Condition3"), New System.Data.Common.DataColumnMapping("CustomCondition", "CustomCondition"), New System.Data.Common.DataColumnMapping("CourtDate", "CourtDate"), New System.Data.Common.DataColumnMapping("CourtContactID", "CourtContactID"), New System.Data.Common.DataColumnMapping("AddItemNumber", "AddItemNumber"), New System.Data.Common.DataColumnMapping("BondStatus", "BondStatus"), New System.Data.Common.DataColumnMapping("WarrantNumber", "WarrantNumber"), New System.Data.Common.DataColumnMapping("CitationNumber", "CitationNumber"), New System.Data.Common.DataColumnMapping("ArrestNumber", "ArrestNumber"), New System.Data.Common.DataColumnMapping("DisburseTransactionID", "DisburseTransactionID"), New System.Data.Common.DataColumnMapping("IgnoreBondRelease", "IgnoreBondRelease"), New System.Data.Common.DataColumnMapping("Qty1Cent", "Qty1Cent"), New System.Data.Common.DataColumnMapping("Qty5Cent", "Qty5Cent"), New System.Data.Common.DataColumnMapping("Qty10Cent", "Qty10Cent"), New System.Data.Common.DataColumnMapping("Qty25Cent", "Qty25Cent"), New System.Data.Common.DataColumnMapping("Qty100Cent", "Qty100Cent"), New System.Data.Common.DataColumnMapping("DepositorName", "DepositorName"), New System.Data.Common.DataColumnMapping("DepositorAddress", "DepositorAddress"), New System.Data.Common.DataColumnMapping("CaseClosed", "CaseClosed"), New System.Data.Common.DataColumnMapping("BondFeeAmount", "BondFeeAmount"), New System.Data.Common.DataColumnMapping("BondFeeCollected", "BondFeeCollected"), New System.Data.Common.DataColumnMapping("CauseNumber", "CauseNumber"), New System.Data.Common.DataColumnMapping("BusAddress", "BusAddress"), New System.Data.Common.DataColumnMapping("BusCity", "BusCity"), New System.Data.Common.DataColumnMapping("BusState", "BusState"), New System.Data.Common.DataColumnMapping("BusZipCode", "BusZipCode"), New System.Data.Common.DataColumnMapping("VendorID", "VendorID"), New System.Data.Common.DataColumnMapping("Courtroom", "Courtroom"), New System.Data.Common.DataColumnMapping("BankingFee", "BankingFee"), New System.Data.Common.DataColumnMapping("StateID", "StateID"), New System.Data.Common.DataColumnMapping("SocialSecurityNumber", "SocialSecurityNumber"), New System.Data.Common.DataColumnMapping("InstitutionName", "InstitutionName"), New System.Data.Common.DataColumnMapping("IsExported", "IsExported"), New System.Data.Common.DataColumnMapping("PayPeriodStartDate", "PayPeriodStartDate"), New System.Data.Common.DataColumnMapping("PayPeriodEndDate", "PayPeriodEndDate"), New System.Data.Common.DataColumnMapping("PayrollDaysPaid", "PayrollDaysPaid"), New System.Data.Common.DataColumnMapping("HoldRemoveDate", "HoldRemoveDate"), New System.Data.Common.DataColumnMapping("TargetBankAccountID", "TargetBankAccountID"), New System.Data.Common.DataColumnMapping("PayrollHoursPaid", "PayrollHoursPaid"), New System.Data.Common.DataColumnMapping("PayrollOTHoursPaid", "PayrollOTHoursPaid"), New System.Data.Common.DataColumnMapping("PayrollBonusPaid", "PayrollBonusPaid"), New System.Data.Common.DataColumnMapping("BondPercentDeposit", "BondPercentDeposit"), New System.Data.Common.DataColumnMapping("BondOffenseDate", "BondOffenseDate"), New System.Data.Common.DataColumnMapping("SignatureGuid", "SignatureGuid"), New System.Data.Common.DataColumnMapping("Qty50Cent", "Qty50Cent"), New System.Data.Common.DataColumnMapping("Printed", "Printed"), New System.Data.Common.DataColumnMapping("InitialCollectBalance", "InitialCollectBalance"), New System.Data.Common.DataColumnMapping("DebtNumber", "DebtNumber"), New System.Data.Common.DataColumnMapping("RedirectEntityId", "RedirectEntityId"), New System.Data.Common.DataColumnMapping("AchFundingTransID", "AchFundingTransID"), New System.Data.Common.DataColumnMapping("RefundedBondID", "RefundedBondID"), New System.Data.Common.DataColumnMapping("BondRefundAmount", "BondRefundAmount"), New System.Data.Common.DataColumnMapping("RemoteLoadTransID", "RemoteLoadTransID"), New System.Data.Common.DataColumnMapping("SecondBankingFee", "SecondBankingFee"), New System.Data.Common.DataColumnMapping("BookingID", "BookingID"), New System.Data.Common.DataColumnMapping("SecondBondFeeAmount", "SecondBondFeeAmount"), New System.Data.Common.DataColumnMapping("SecondBondFeeCollected", "SecondBondFeeCollected"), New System.Data.Common.DataColumnMapping("RemittanceTransID", "RemittanceTransID"), New System.Data.Common.DataColumnMapping("PaymentPlanID", "PaymentPlanID"), New System.Data.Common.DataColumnMapping("ScheduledPaymentDate", "ScheduledPaymentDate"), New System.Data.Common.DataColumnMapping("SettlementPullFundingID", "SettlementPullFundingID"), New System.Data.Common.DataColumnMapping("SettlementSendFundingID", "SettlementSendFundingID"), New System.Data.Common.DataColumnMapping("IsConfirmed", "IsConfirmed"), New System.Data.Common.DataColumnMapping("ExportBatchDate", "ExportBatchDate"), New System.Data.Common.DataColumnMapping("IsCollect", "IsCollect"), New System.Data.Common.DataColumnMapping("RemoteEntityID", "RemoteEntityID"), New System.Data.Common.DataColumnMapping("PostingID", "PostingID"), New System.Data.Common.DataColumnMapping("DepositorPhone", "DepositorPhone"), New System.Data.Common.DataColumnMapping("DepositorZip", "DepositorZip"), New System.Data.Common.DataColumnMapping("GrossAmount", "GrossAmount"), New System.Data.Common.DataColumnMapping("SubType", "SubType")})})
        Me.daTransactionDetails.UpdateCommand = Me.SqlUpdateCommand17
        '
        'SqlSelectCommand42
        '
        Me.SqlSelectCommand42.CommandText = "SELECT KioskTransactionID, ReceiptNumber, TransactionType, Amount, FeeAmount, Qty" & _
            "Credit, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, DatePosted, Comment, Depositor," & _
            " CCNumber, CCAuthorization, CCLocation, CCTransactionID, CCExpiration, EntityID," & _
            " GiftCardNumber, ATMCode, IsPosted, IsComplete, Timestamp, GUID, OtherFee, IsExpo" & _
            "rted, PhoneAccount, DepositorFirstName, DepositorLastName, Address, Address2, Ci" & _
            "ty, State, ZIP, LastExportError, PhoneProviderID, DepositorPhone FROM KioskTransa" & _
            "ctions"
        '
        'SqlInsertCommand42
        '
        Me.SqlInsertCommand42.CommandText = "INSERT INTO KioskTransactions (ReceiptNumber, TransactionType, Amount, FeeAmount," & _
            " QtyCredit, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, DatePosted, Comment, Deposi" & _
            "tor, CCNumber, CCAuthorization, CCLocation, CCTransactionID, CCExpiration, Entity" & _
            "ID, GiftCardNumber, ATMCode, IsPosted, IsComplete, GUID, OtherFee, IsExported, Ph" & _
            "oneAccount, DepositorFirstName, DepositorLastName, Address, Address2, City, Stat" & _
            "e, ZIP, LastExportError, PhoneProviderID, DepositorPhone) VALUES (@ReceiptNumber," & _
            " @TransactionType, @Amount, @FeeAmount, @QtyCredit, @Qty1, @Qty5, @Qty10, @Qty20," & _
            " @Qty50, @Qty100, @DatePosted, @Comment, @Depositor, @CCNumber, @CCAuthorization," & _
            " @CCLocation, @CCTransactionID, @CCExpiration, @EntityID, @GiftCardNumber, @ATMC" & _
            "ode, @IsPosted, @IsComplete, @GUID, @OtherFee, @IsExported, @PhoneAccount, @Depos" & _
            "itorFirstName, @DepositorLastName, @Address, @Address2, @City, @State, @ZIP, @Las" & _
            "tExportError, @PhoneProviderID, @DepositorPhone); SELECT KioskTransactionID, Rece" & _
            "iptNumber, TransactionType, Amount, FeeAmount, QtyCredit, Qty1, Qty5, Qty10, Qty2" & _
            "0, Qty50, Qty100, DatePosted, Comment, Depositor, CCNumber, CCAuthorization, CCLo" & _
            "cation, CCTransactionID, CCExpiration, EntityID, GiftCardNumber, ATMCode, IsPoste" & _
            "d, IsComplete, Timestamp, GUID, OtherFee, IsExported, PhoneAccount, DepositorFirs" & _
            "tName, DepositorLastName, Address, Address2, City, State, ZIP, LastExportError, P" & _
            "honeProviderID, DepositorPhone FROM KioskTransactions WHERE (KioskTransactionID " & _
            "= @@IDENTITY)"
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReceiptNumber", System.Data.SqlDbType.VarChar, 50, "ReceiptNumber"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionType", System.Data.SqlDbType.Int, 4, "TransactionType"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FeeAmount", System.Data.SqlDbType.Int, 4, "FeeAmount"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyCredit", System.Data.SqlDbType.Int, 4, "QtyCredit"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1", System.Data.SqlDbType.Int, 4, "Qty1"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5", System.Data.SqlDbType.Int, 4, "Qty5"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10", System.Data.SqlDbType.Int, 4, "Qty10"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty20", System.Data.SqlDbType.Int, 4, "Qty20"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50", System.Data.SqlDbType.Int, 4, "Qty50"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100", System.Data.SqlDbType.Int, 4, "Qty100"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 255, "Comment"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Depositor", System.Data.SqlDbType.VarChar, 100, "Depositor"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCNumber", System.Data.SqlDbType.VarBinary, 25, "CCNumber"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCAuthorization", System.Data.SqlDbType.VarChar, 50, "CCAuthorization"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCLocation", System.Data.SqlDbType.VarChar, 50, "CCLocation"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCTransactionID", System.Data.SqlDbType.VarChar, 50, "CCTransactionID"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCExpiration", System.Data.SqlDbType.VarBinary, 50, "CCExpiration"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GiftCardNumber", System.Data.SqlDbType.VarChar, 50, "GiftCardNumber"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ATMCode", System.Data.SqlDbType.VarChar, 25, "ATMCode"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPosted", System.Data.SqlDbType.Bit, 1, "IsPosted"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsComplete", System.Data.SqlDbType.Bit, 1, "IsComplete"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUID", System.Data.SqlDbType.VarChar, 36, "GUID"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OtherFee", System.Data.SqlDbType.Int, 4, "OtherFee"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExported", System.Data.SqlDbType.Bit, 1, "IsExported"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhoneAccount", System.Data.SqlDbType.VarChar, 50, "PhoneAccount"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorFirstName", System.Data.SqlDbType.VarChar, 50, "DepositorFirstName"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorLastName", System.Data.SqlDbType.VarChar, 50, "DepositorLastName"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Address", System.Data.SqlDbType.VarChar, 50, "Address"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.VarChar, 50, "Address2"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.VarChar, 50, "City"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.VarChar, 20, "State"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ZIP", System.Data.SqlDbType.VarChar, 10, "ZIP"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastExportError", System.Data.SqlDbType.VarChar, 500, "LastExportError"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhoneProviderID", System.Data.SqlDbType.Int, 4, "PhoneProviderID"))
        Me.SqlInsertCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorPhone", System.Data.SqlDbType.VarChar, 25, "DepositorPhone"))
        '
        'SqlUpdateCommand42
        '
        Me.SqlUpdateCommand42.CommandText = "UPDATE KioskTransactions SET ReceiptNumber = @ReceiptNumber, TransactionType = @T" & _
            "ransactionType, Amount = @Amount, FeeAmount = @FeeAmount, QtyCredit = @QtyCredit" & _
            ", Qty1 = @Qty1, Qty5 = @Qty5, Qty10 = @Qty10, Qty20 = @Qty20, Qty50 = @Qty50, Qt" & _
            "y100 = @Qty100, DatePosted = @DatePosted, Comment = @Comment, Depositor = @Depos" & _
            "itor, CCNumber = @CCNumber, CCAuthorization = @CCAuthorization, CCLocation = @CC" & _
            "Location, CCTransactionID = @CCTransactionID, CCExpiration = @CCExpiration, Entit" & _
            "yID = @EntityID, GiftCardNumber = @GiftCardNumber, ATMCode = @ATMCode, IsPosted =" & _
            " @IsPosted, IsComplete = @IsComplete, GUID = @GUID, OtherFee = @OtherFee, IsExpor" & _
            "ted = @IsExported, PhoneAccount = @PhoneAccount, DepositorFirstName = @Depositor" & _
            "FirstName, DepositorLastName = @DepositorLastName, Address = @Address, Address2 " & _
            "= @Address2, City = @City, State = @State, ZIP = @ZIP, LastExportError = @LastExp" & _
            "ortError, PhoneProviderID = @PhoneProviderID, DepositorPhone = @DepositorPhone W" & _
            "HERE (KioskTransactionID = @Original_KioskTransactionID) AND (ATMCode = @Origina" & _
            "l_ATMCode) AND (Address = @Original_Address) AND (Address2 = @Original_Address2)" & _
            " AND (Amount = @Original_Amount) AND (CCAuthorization = @Original_CCAuthorization" & _
            ") AND (CCExpiration = @Original_CCExpiration) AND (CCLocation = @Original_CCLocat" & _
            "ion) AND (CCNumber = @Original_CCNumber) AND (CCTransactionID = @Original_CCTrans" & _
            "actionID) AND (City = @Original_City) AND (Comment = @Original_Comment) AND (Date" & _
            "Posted = @Original_DatePosted) AND (Depositor = @Original_Depositor) AND (Deposi" & _
            "torFirstName = @Original_DepositorFirstName) AND (DepositorLastName = @Original_D" & _
            "epositorLastName) AND (DepositorPhone = @Original_DepositorPhone) AND (EntityID =" & _
            " @Original_EntityID) AND (FeeAmount = @Original_FeeAmount) AND (GUID = @Original" & _
            "_GUID) AND (GiftCardNumber = @Original_GiftCardNumber) AND (IsComplete = @Origina" & _
            "l_IsComplete) AND (IsExported = @Original_IsExported) AND (IsPosted = @Original_I" & _
            "sPosted) AND (LastExportError = @Original_LastExportError) AND (OtherFee = @Origi" & _
            "nal_OtherFee) AND (PhoneAccount = @Original_PhoneAccount) AND (PhoneProviderID = " & _
            "@Original_PhoneProviderID) AND (Qty1 = @Original_Qty1) AND (Qty10 = @Original_Qty" & _
            "10) AND (Qty100 = @Original_Qty100) AND (Qty20 = @Original_Qty20) AND (Qty5 = @Or" & _
            "iginal_Qty5) AND (Qty50 = @Original_Qty50) AND (QtyCredit = @Original_QtyCredit) " & _
            "AND (ReceiptNumber = @Original_ReceiptNumber) AND (State = @Original_State) AND (" & _
            "Timestamp = @Original_Timestamp) AND (TransactionType = @Original_TransactionType" & _
            ") AND (ZIP = @Original_ZIP); SELECT KioskTransactionID, ReceiptNumber, Transactio" & _
            "nType, Amount, FeeAmount, QtyCredit, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, Dat" & _
            "ePosted, Comment, Depositor, CCNumber, CCAuthorization, CCLocation, CCTransaction" & _
            "ID, CCExpiration, EntityID, GiftCardNumber, ATMCode, IsPosted, IsComplete, Timest" & _
            "amp, GUID, OtherFee, IsExported, PhoneAccount, DepositorFirstName, DepositorLastN" & _
            "ame, Address, Address2, City, State, ZIP, LastExportError, PhoneProviderID, Depos" & _
            "itorPhone FROM KioskTransactions WHERE (KioskTransactionID = @KioskTransactionID)"
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReceiptNumber", System.Data.SqlDbType.VarChar, 50, "ReceiptNumber"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionType", System.Data.SqlDbType.Int, 4, "TransactionType"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FeeAmount", System.Data.SqlDbType.Int, 4, "FeeAmount"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyCredit", System.Data.SqlDbType.Int, 4, "QtyCredit"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1", System.Data.SqlDbType.Int, 4, "Qty1"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5", System.Data.SqlDbType.Int, 4, "Qty5"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10", System.Data.SqlDbType.Int, 4, "Qty10"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty20", System.Data.SqlDbType.Int, 4, "Qty20"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50", System.Data.SqlDbType.Int, 4, "Qty50"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100", System.Data.SqlDbType.Int, 4, "Qty100"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 255, "Comment"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Depositor", System.Data.SqlDbType.VarChar, 100, "Depositor"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCNumber", System.Data.SqlDbType.VarBinary, 25, "CCNumber"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCAuthorization", System.Data.SqlDbType.VarChar, 50, "CCAuthorization"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCLocation", System.Data.SqlDbType.VarChar, 50, "CCLocation"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCTransactionID", System.Data.SqlDbType.VarChar, 50, "CCTransactionID"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CCExpiration", System.Data.SqlDbType.VarBinary, 50, "CCExpiration"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GiftCardNumber", System.Data.SqlDbType.VarChar, 50, "GiftCardNumber"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ATMCode", System.Data.SqlDbType.VarChar, 25, "ATMCode"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPosted", System.Data.SqlDbType.Bit, 1, "IsPosted"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsComplete", System.Data.SqlDbType.Bit, 1, "IsComplete"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUID", System.Data.SqlDbType.VarChar, 36, "GUID"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OtherFee", System.Data.SqlDbType.Int, 4, "OtherFee"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExported", System.Data.SqlDbType.Bit, 1, "IsExported"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhoneAccount", System.Data.SqlDbType.VarChar, 50, "PhoneAccount"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorFirstName", System.Data.SqlDbType.VarChar, 50, "DepositorFirstName"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorLastName", System.Data.SqlDbType.VarChar, 50, "DepositorLastName"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Address", System.Data.SqlDbType.VarChar, 50, "Address"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.VarChar, 50, "Address2"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.VarChar, 50, "City"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.VarChar, 20, "State"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ZIP", System.Data.SqlDbType.VarChar, 10, "ZIP"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastExportError", System.Data.SqlDbType.VarChar, 500, "LastExportError"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhoneProviderID", System.Data.SqlDbType.Int, 4, "PhoneProviderID"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorPhone", System.Data.SqlDbType.VarChar, 25, "DepositorPhone"))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KioskTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KioskTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ATMCode", System.Data.SqlDbType.VarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ATMCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Address", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Address2", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCAuthorization", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCAuthorization", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCExpiration", System.Data.SqlDbType.VarBinary, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCExpiration", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCLocation", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCLocation", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCNumber", System.Data.SqlDbType.VarBinary, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCTransactionID", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_City", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Depositor", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Depositor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorFirstName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorFirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorLastName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorLastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorPhone", System.Data.SqlDbType.VarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FeeAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FeeAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GiftCardNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GiftCardNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsComplete", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsComplete", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExported", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExported", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPosted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastExportError", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastExportError", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OtherFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PhoneAccount", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PhoneAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PhoneProviderID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PhoneProviderID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty20", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty20", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyCredit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyCredit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReceiptNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReceiptNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_State", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Timestamp", System.Data.SqlDbType.VarBinary, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Timestamp", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ZIP", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ZIP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KioskTransactionID", System.Data.SqlDbType.Int, 4, "KioskTransactionID"))
        '
        'SqlDeleteCommand42
        '
        Me.SqlDeleteCommand42.CommandText = "DELETE FROM KioskTransactions WHERE (KioskTransactionID = @Original_KioskTransact" & _
            "ionID) AND (ATMCode = @Original_ATMCode) AND (Address = @Original_Address) AND " & _
            "(Address2 = @Original_Address2) AND (Amount = @Original_Amount) AND (CCAuthoriza" & _
            "tion = @Original_CCAuthorization) AND (CCExpiration = @Original_CCExpiration) AND" & _
            " (CCLocation = @Original_CCLocation) AND (CCNumber = @Original_CCNumber) AND (CCTr" & _
            "ansactionID = @Original_CCTransactionID) AND (City = @Original_City) AND (Comment" & _
            " = @Original_Comment) AND (DatePosted = @Original_DatePosted) AND (Depositor = @O" & _
            "riginal_Depositor) AND (DepositorFirstName = @Original_DepositorFirstName) AND (D" & _
            "epositorLastName = @Original_DepositorLastName) AND (DepositorPhone = @Original_D" & _
            "epositorPhone) AND (EntityID = @Original_EntityID) AND (FeeAmount = @Original_Fee" & _
            "Amount) AND (GUID = @Original_GUID) AND (GiftCardNumber = @Original_GiftCardNumbe" & _
            "r) AND (IsComplete = @Original_IsComplete) AND (IsExported = @Original_IsExported" & _
            ") AND (IsPosted = @Original_IsPosted) AND (LastExportError = @Original_LastExport" & _
            "Error) AND (OtherFee = @Original_OtherFee) AND (PhoneAccount = @Original_PhoneAcc" & _
            "ount) AND (PhoneProviderID = @Original_PhoneProviderID) AND (Qty1 = @Original_Qty" & _
            "1) AND (Qty10 = @Original_Qty10) AND (Qty100 = @Original_Qty100) AND (Qty20 = @Or" & _
            "iginal_Qty20) AND (Qty5 = @Original_Qty5) AND (Qty50 = @Original_Qty50) AND (QtyC" & _
            "redit = @Original_QtyCredit) AND (ReceiptNumber = @Original_ReceiptNumber) AND (S" & _
            "tate = @Original_State) AND (Timestamp = @Original_Timestamp) AND (TransactionTyp" & _
            "e = @Original_TransactionType) AND (ZIP = @Original_ZIP)"
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KioskTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KioskTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ATMCode", System.Data.SqlDbType.VarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ATMCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Address", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Address2", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCAuthorization", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCAuthorization", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCExpiration", System.Data.SqlDbType.VarBinary, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCExpiration", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCLocation", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCLocation", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCNumber", System.Data.SqlDbType.VarBinary, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CCTransactionID", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CCTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_City", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Depositor", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Depositor", System.Data.DataRowVersion.Original, Nothing))
    End Sub


End Class
