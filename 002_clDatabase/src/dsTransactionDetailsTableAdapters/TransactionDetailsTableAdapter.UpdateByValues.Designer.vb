Option Strict Off
Option Explicit On

Namespace dsTransactionDetailsTableAdapters
    
    Partial Public Class TransactionDetailsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal TransactionID As Integer, ByVal Qty1 As Integer, ByVal Qty2 As Integer, ByVal Qty5 As Integer, ByVal Qty10 As Integer, ByVal Qty20 As Integer, ByVal Qty50 As Integer, ByVal Qty100 As Integer, ByVal TaxAmount As Integer, ByVal TaxClrAmount As Integer, ByVal IsIndigent As Boolean, ByVal TaxCreditAmount As Integer, ByVal CaseNumber As String, ByVal IsCancelled As Boolean, ByVal Condition1 As Boolean, ByVal Condition2 As Boolean, ByVal Condition3 As Boolean, ByVal CustomCondition As String, ByVal CourtDate As Date, ByVal CourtContactID As Integer, ByVal AddItemNumber As String, ByVal BondStatus As Integer, ByVal WarrantNumber As String, ByVal CitationNumber As String, ByVal ArrestNumber As String, ByVal DisburseTransactionID As Integer, ByVal IgnoreBondRelease As Boolean, ByVal Qty1Cent As Short, ByVal Qty5Cent As Short, ByVal Qty10Cent As Short, ByVal Qty25Cent As Short, ByVal Qty100Cent As Short, ByVal DepositorName As String, ByVal DepositorAddress As String, ByVal CaseClosed As Boolean, ByVal BondFeeAmount As Integer, ByVal BondFeeCollected As Integer, ByVal CauseNumber As String, ByVal BusAddress As String, ByVal BusCity As String, ByVal BusState As String, ByVal BusZipCode As String, ByVal VendorID As String, ByVal Courtroom As String, ByVal BankingFee As Integer, ByVal StateID As String, ByVal SocialSecurityNumber As String, ByVal InstitutionName As String, ByVal IsExported As Boolean, ByVal PayPeriodStartDate As Date, ByVal PayPeriodEndDate As Date, ByVal PayrollDaysPaid As Integer, ByVal HoldRemoveDate As Date, ByVal TargetBankAccountID As Integer, ByVal PayrollHoursPaid As Integer, ByVal PayrollOTHoursPaid As Integer, ByVal PayrollBonusPaid As Integer, ByVal BondPercentDeposit As Boolean, ByVal BondOffenseDate As Date, ByVal SignatureGuid As String, ByVal Qty50Cent As Integer, ByVal Printed As Boolean, ByVal InitialCollectBalance As Integer, ByVal DebtNumber As String, ByVal RedirectEntityId As Integer, ByVal AchFundingTransID As Integer, ByVal RefundedBondID As Integer, ByVal BondRefundAmount As Integer, ByVal RemoteLoadTransID As String, ByVal SecondBankingFee As Integer, ByVal BookingID As String, ByVal SecondBondFeeAmount As Integer, ByVal SecondBondFeeCollected As Integer, ByVal RemittanceTransID As Integer, ByVal PaymentPlanID As Integer, ByVal ScheduledPaymentDate As Date, ByVal SettlementPullFundingID As Integer, ByVal SettlementSendFundingID As Integer, ByVal IsConfirmed As Boolean, ByVal ExportBatchDate As Date, ByVal IsCollect As Boolean, ByVal RemoteEntityID As Integer, ByVal PostingID As Integer, ByVal GrossAmount As Integer, ByVal SubType As Byte, ByVal DepositorPhone As String, ByVal DepositorZip As String, ByVal IsVending As Global.System.Nullable(Of Boolean), ByVal DepositorDOB As Global.System.Nullable(Of Date), ByVal CheckPrintedDateTime As Global.System.Nullable(Of Date), ByVal ForfeitureID As Global.System.Nullable(Of Integer), ByVal Original_TransactionDetailID As Integer, ByVal Original_TransactionID As Integer, ByVal Original_Qty1 As Integer, ByVal Original_Qty2 As Integer, ByVal Original_Qty5 As Integer, ByVal Original_Qty10 As Integer, ByVal Original_Qty20 As Integer, ByVal Original_Qty50 As Integer, ByVal Original_Qty100 As Integer, ByVal Original_TaxAmount As Integer, ByVal Original_TaxClrAmount As Integer, ByVal Original_IsIndigent As Boolean, ByVal Original_TaxCreditAmount As Integer, ByVal Original_CaseNumber As String, ByVal Original_IsCancelled As Boolean, ByVal Original_Condition1 As Boolean, ByVal Original_Condition2 As Boolean, ByVal Original_Condition3 As Boolean, ByVal Original_CustomCondition As String, ByVal Original_CourtDate As Date, ByVal Original_CourtContactID As Integer, ByVal Original_AddItemNumber As String, ByVal Original_BondStatus As Integer, ByVal Original_WarrantNumber As String, ByVal Original_CitationNumber As String, ByVal Original_ArrestNumber As String, ByVal Original_DisburseTransactionID As Integer, ByVal Original_IgnoreBondRelease As Boolean, ByVal Original_Qty1Cent As Short, ByVal Original_Qty5Cent As Short, ByVal Original_Qty10Cent As Short, ByVal Original_Qty25Cent As Short, ByVal Original_Qty100Cent As Short, ByVal Original_DepositorName As String, ByVal Original_DepositorAddress As String, ByVal Original_CaseClosed As Boolean, ByVal Original_BondFeeAmount As Integer, ByVal Original_BondFeeCollected As Integer, ByVal Original_CauseNumber As String, ByVal Original_BusAddress As String, ByVal Original_BusCity As String, ByVal Original_BusState As String, ByVal Original_BusZipCode As String, ByVal Original_VendorID As String, ByVal Original_Courtroom As String, ByVal Original_BankingFee As Integer, ByVal Original_StateID As String, ByVal Original_SocialSecurityNumber As String, ByVal Original_InstitutionName As String, ByVal Original_IsExported As Boolean, ByVal Original_PayPeriodStartDate As Date, ByVal Original_PayPeriodEndDate As Date, ByVal Original_PayrollDaysPaid As Integer, ByVal Original_HoldRemoveDate As Date, ByVal Original_TargetBankAccountID As Integer, ByVal Original_PayrollHoursPaid As Integer, ByVal Original_PayrollOTHoursPaid As Integer, ByVal Original_PayrollBonusPaid As Integer, ByVal Original_BondPercentDeposit As Boolean, ByVal Original_BondOffenseDate As Date, ByVal Original_SignatureGuid As String, ByVal Original_Qty50Cent As Integer, ByVal Original_Printed As Boolean, ByVal Original_InitialCollectBalance As Integer, ByVal Original_DebtNumber As String, ByVal Original_RedirectEntityId As Integer, ByVal Original_AchFundingTransID As Integer, ByVal Original_RefundedBondID As Integer, ByVal Original_BondRefundAmount As Integer, ByVal Original_RemoteLoadTransID As String, ByVal Original_SecondBankingFee As Integer, ByVal Original_BookingID As String, ByVal Original_SecondBondFeeAmount As Integer, ByVal Original_SecondBondFeeCollected As Integer, ByVal Original_RemittanceTransID As Integer, ByVal Original_PaymentPlanID As Integer, ByVal Original_ScheduledPaymentDate As Date, ByVal Original_SettlementPullFundingID As Integer, ByVal Original_SettlementSendFundingID As Integer, ByVal Original_IsConfirmed As Boolean, ByVal Original_ExportBatchDate As Date, ByVal Original_IsCollect As Boolean, ByVal Original_RemoteEntityID As Integer, ByVal Original_PostingID As Integer, ByVal Original_GrossAmount As Integer, ByVal Original_SubType As Byte, ByVal Original_DepositorPhone As String, ByVal Original_DepositorZip As String, ByVal Original_IsVending As Global.System.Nullable(Of Boolean), ByVal Original_DepositorDOB As Global.System.Nullable(Of Date), ByVal Original_CheckPrintedDateTime As Global.System.Nullable(Of Date), ByVal Original_ForfeitureID As Global.System.Nullable(Of Integer), ByVal TransactionDetailID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Qty1,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Qty2,Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Qty5,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Qty10,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Qty20,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Qty50,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Qty100,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(TaxAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(TaxClrAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(IsIndigent,Boolean)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(TaxCreditAmount,Integer)
            If (CaseNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CaseNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(CaseNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(IsCancelled,Boolean)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Condition1,Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Condition2,Boolean)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Condition3,Boolean)
            If (CustomCondition Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CustomCondition")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(CustomCondition,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(CourtDate,Date)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(CourtContactID,Integer)
            If (AddItemNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AddItemNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(AddItemNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(BondStatus,Integer)
            If (WarrantNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WarrantNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(WarrantNumber,String)
            End If
            If (CitationNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CitationNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(CitationNumber,String)
            End If
            If (ArrestNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ArrestNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(ArrestNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(DisburseTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(IgnoreBondRelease,Boolean)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Qty1Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Qty5Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Qty10Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Qty25Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Qty100Cent,Short)
            If (DepositorName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorName")
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(DepositorName,String)
            End If
            If (DepositorAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorAddress")
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(DepositorAddress,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(CaseClosed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(BondFeeAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(BondFeeCollected,Integer)
            If (CauseNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CauseNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(CauseNumber,String)
            End If
            If (BusAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusAddress")
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(BusAddress,String)
            End If
            If (BusCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusCity")
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(BusCity,String)
            End If
            If (BusState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusState")
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(BusState,String)
            End If
            If (BusZipCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusZipCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(BusZipCode,String)
            End If
            If (VendorID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VendorID")
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(VendorID,String)
            End If
            If (Courtroom Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Courtroom")
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Courtroom,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(BankingFee,Integer)
            If (StateID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("StateID")
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(StateID,String)
            End If
            If (SocialSecurityNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SocialSecurityNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(SocialSecurityNumber,String)
            End If
            If (InstitutionName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("InstitutionName")
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(InstitutionName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(IsExported,Boolean)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(PayPeriodStartDate,Date)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(PayPeriodEndDate,Date)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(PayrollDaysPaid,Integer)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(HoldRemoveDate,Date)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(TargetBankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(PayrollHoursPaid,Integer)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(PayrollOTHoursPaid,Integer)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(PayrollBonusPaid,Integer)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(BondPercentDeposit,Boolean)
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(BondOffenseDate,Date)
            If (SignatureGuid Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SignatureGuid")
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(SignatureGuid,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Qty50Cent,Integer)
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Printed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(InitialCollectBalance,Integer)
            If (DebtNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DebtNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(DebtNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(RedirectEntityId,Integer)
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(AchFundingTransID,Integer)
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(RefundedBondID,Integer)
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(BondRefundAmount,Integer)
            If (RemoteLoadTransID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RemoteLoadTransID")
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(RemoteLoadTransID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(SecondBankingFee,Integer)
            If (BookingID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BookingID")
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(BookingID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(SecondBondFeeAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(SecondBondFeeCollected,Integer)
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(RemittanceTransID,Integer)
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(PaymentPlanID,Integer)
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(ScheduledPaymentDate,Date)
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(SettlementPullFundingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(SettlementSendFundingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(IsConfirmed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(79).Value = CType(ExportBatchDate,Date)
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(IsCollect,Boolean)
            Me.Adapter.UpdateCommand.Parameters(81).Value = CType(RemoteEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(PostingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(83).Value = CType(GrossAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(SubType,Byte)
            If (DepositorPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorPhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(DepositorPhone,String)
            End If
            If (DepositorZip Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorZip")
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(DepositorZip,String)
            End If
            If (IsVending.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(IsVending.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (DepositorDOB.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(DepositorDOB.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            End If
            If (CheckPrintedDateTime.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(CheckPrintedDateTime.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (ForfeitureID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(ForfeitureID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_TransactionDetailID,Integer)
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_Qty1,Integer)
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_Qty2,Integer)
            Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_Qty5,Integer)
            Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_Qty10,Integer)
            Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_Qty20,Integer)
            Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_Qty50,Integer)
            Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_Qty100,Integer)
            Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_TaxAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_TaxClrAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_IsIndigent,Boolean)
            Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_TaxCreditAmount,Integer)
            If (Original_CaseNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CaseNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_CaseNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_IsCancelled,Boolean)
            Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_Condition1,Boolean)
            Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_Condition2,Boolean)
            Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_Condition3,Boolean)
            If (Original_CustomCondition Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CustomCondition")
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_CustomCondition,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_CourtDate,Date)
            Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_CourtContactID,Integer)
            If (Original_AddItemNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AddItemNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_AddItemNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_BondStatus,Integer)
            If (Original_WarrantNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_WarrantNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_WarrantNumber,String)
            End If
            If (Original_CitationNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CitationNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_CitationNumber,String)
            End If
            If (Original_ArrestNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ArrestNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_ArrestNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_DisburseTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_IgnoreBondRelease,Boolean)
            Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_Qty1Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_Qty5Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_Qty10Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_Qty25Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_Qty100Cent,Short)
            If (Original_DepositorName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DepositorName")
            Else
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_DepositorName,String)
            End If
            If (Original_DepositorAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DepositorAddress")
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(Original_DepositorAddress,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_CaseClosed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(127).Value = CType(Original_BondFeeAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_BondFeeCollected,Integer)
            If (Original_CauseNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CauseNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(Original_CauseNumber,String)
            End If
            If (Original_BusAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusAddress")
            Else
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_BusAddress,String)
            End If
            If (Original_BusCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusCity")
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_BusCity,String)
            End If
            If (Original_BusState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusState")
            Else
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_BusState,String)
            End If
            If (Original_BusZipCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusZipCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_BusZipCode,String)
            End If
            If (Original_VendorID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_VendorID")
            Else
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_VendorID,String)
            End If
            If (Original_Courtroom Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Courtroom")
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(Original_Courtroom,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_BankingFee,Integer)
            If (Original_StateID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_StateID")
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(Original_StateID,String)
            End If
            If (Original_SocialSecurityNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SocialSecurityNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_SocialSecurityNumber,String)
            End If
            If (Original_InstitutionName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_InstitutionName")
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(Original_InstitutionName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_IsExported,Boolean)
            Me.Adapter.UpdateCommand.Parameters(141).Value = CType(Original_PayPeriodStartDate,Date)
            Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_PayPeriodEndDate,Date)
            Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_PayrollDaysPaid,Integer)
            Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_HoldRemoveDate,Date)
            Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_TargetBankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_PayrollHoursPaid,Integer)
            Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_PayrollOTHoursPaid,Integer)
            Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_PayrollBonusPaid,Integer)
            Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Original_BondPercentDeposit,Boolean)
            Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_BondOffenseDate,Date)
            If (Original_SignatureGuid Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SignatureGuid")
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_SignatureGuid,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_Qty50Cent,Integer)
            Me.Adapter.UpdateCommand.Parameters(153).Value = CType(Original_Printed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_InitialCollectBalance,Integer)
            If (Original_DebtNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DebtNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(Original_DebtNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_RedirectEntityId,Integer)
            Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Original_AchFundingTransID,Integer)
            Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_RefundedBondID,Integer)
            Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Original_BondRefundAmount,Integer)
            If (Original_RemoteLoadTransID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RemoteLoadTransID")
            Else
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_RemoteLoadTransID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Original_SecondBankingFee,Integer)
            If (Original_BookingID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BookingID")
            Else
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_BookingID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(163).Value = CType(Original_SecondBondFeeAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_SecondBondFeeCollected,Integer)
            Me.Adapter.UpdateCommand.Parameters(165).Value = CType(Original_RemittanceTransID,Integer)
            Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_PaymentPlanID,Integer)
            Me.Adapter.UpdateCommand.Parameters(167).Value = CType(Original_ScheduledPaymentDate,Date)
            Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_SettlementPullFundingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(169).Value = CType(Original_SettlementSendFundingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_IsConfirmed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(171).Value = CType(Original_ExportBatchDate,Date)
            Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_IsCollect,Boolean)
            Me.Adapter.UpdateCommand.Parameters(173).Value = CType(Original_RemoteEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_PostingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(175).Value = CType(Original_GrossAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_SubType,Byte)
            If (Original_DepositorPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DepositorPhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(Original_DepositorPhone,String)
            End If
            If (Original_DepositorZip Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DepositorZip")
            Else
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Original_DepositorZip,String)
            End If
            If (Original_IsVending.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Original_IsVending.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = Global.System.DBNull.Value
            End If
            If (Original_DepositorDOB.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Original_DepositorDOB.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = Global.System.DBNull.Value
            End If
            If (Original_CheckPrintedDateTime.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(Original_CheckPrintedDateTime.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = Global.System.DBNull.Value
            End If
            If (Original_ForfeitureID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(Original_ForfeitureID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(187).Value = CType(TransactionDetailID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
