Namespace dsTransactionDetailsTableAdapters
    
    Partial Public Class TransactionDetailsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal TransactionID As Integer,  _
                    ByVal Qty1 As Integer,  _
                    ByVal Qty2 As Integer,  _
                    ByVal Qty5 As Integer,  _
                    ByVal Qty10 As Integer,  _
                    ByVal Qty20 As Integer,  _
                    ByVal Qty50 As Integer,  _
                    ByVal Qty100 As Integer,  _
                    ByVal TaxAmount As Integer,  _
                    ByVal TaxClrAmount As Integer,  _
                    ByVal IsIndigent As Boolean,  _
                    ByVal TaxCreditAmount As Integer,  _
                    ByVal CaseNumber As String,  _
                    ByVal IsCancelled As Boolean,  _
                    ByVal Condition1 As Boolean,  _
                    ByVal Condition2 As Boolean,  _
                    ByVal Condition3 As Boolean,  _
                    ByVal CustomCondition As String,  _
                    ByVal CourtDate As Date,  _
                    ByVal CourtContactID As Integer,  _
                    ByVal AddItemNumber As String,  _
                    ByVal BondStatus As Integer,  _
                    ByVal WarrantNumber As String,  _
                    ByVal CitationNumber As String,  _
                    ByVal ArrestNumber As String,  _
                    ByVal DisburseTransactionID As Integer,  _
                    ByVal IgnoreBondRelease As Boolean,  _
                    ByVal Qty1Cent As Short,  _
                    ByVal Qty5Cent As Short,  _
                    ByVal Qty10Cent As Short,  _
                    ByVal Qty25Cent As Short,  _
                    ByVal Qty100Cent As Short,  _
                    ByVal DepositorName As String,  _
                    ByVal DepositorAddress As String,  _
                    ByVal CaseClosed As Boolean,  _
                    ByVal BondFeeAmount As Integer,  _
                    ByVal BondFeeCollected As Integer,  _
                    ByVal CauseNumber As String,  _
                    ByVal BusAddress As String,  _
                    ByVal BusCity As String,  _
                    ByVal BusState As String,  _
                    ByVal BusZipCode As String,  _
                    ByVal VendorID As String,  _
                    ByVal Courtroom As String,  _
                    ByVal BankingFee As Integer,  _
                    ByVal StateID As String,  _
                    ByVal SocialSecurityNumber As String,  _
                    ByVal InstitutionName As String,  _
                    ByVal IsExported As Boolean,  _
                    ByVal PayPeriodStartDate As Date,  _
                    ByVal PayPeriodEndDate As Date,  _
                    ByVal PayrollDaysPaid As Integer,  _
                    ByVal HoldRemoveDate As Date,  _
                    ByVal TargetBankAccountID As Integer,  _
                    ByVal PayrollHoursPaid As Integer,  _
                    ByVal PayrollOTHoursPaid As Integer,  _
                    ByVal PayrollBonusPaid As Integer,  _
                    ByVal BondPercentDeposit As Boolean,  _
                    ByVal BondOffenseDate As Date,  _
                    ByVal SignatureGuid As String,  _
                    ByVal Qty50Cent As Integer,  _
                    ByVal Printed As Boolean,  _
                    ByVal InitialCollectBalance As Integer,  _
                    ByVal DebtNumber As String,  _
                    ByVal RedirectEntityId As Integer,  _
                    ByVal AchFundingTransID As Integer,  _
                    ByVal RefundedBondID As Integer,  _
                    ByVal BondRefundAmount As Integer,  _
                    ByVal RemoteLoadTransID As String,  _
                    ByVal SecondBankingFee As Integer,  _
                    ByVal BookingID As String,  _
                    ByVal SecondBondFeeAmount As Integer,  _
                    ByVal SecondBondFeeCollected As Integer,  _
                    ByVal RemittanceTransID As Integer,  _
                    ByVal PaymentPlanID As Integer,  _
                    ByVal ScheduledPaymentDate As Date,  _
                    ByVal SettlementPullFundingID As Integer,  _
                    ByVal SettlementSendFundingID As Integer,  _
                    ByVal IsConfirmed As Boolean,  _
                    ByVal ExportBatchDate As Date,  _
                    ByVal IsCollect As Boolean,  _
                    ByVal RemoteEntityID As Integer,  _
                    ByVal PostingID As Integer,  _
                    ByVal GrossAmount As Integer,  _
                    ByVal SubType As Byte,  _
                    ByVal DepositorPhone As String,  _
                    ByVal DepositorZip As String,  _
                    ByVal IsVending As Global.System.Nullable(Of Boolean),  _
                    ByVal DepositorDOB As Global.System.Nullable(Of Date),  _
                    ByVal CheckPrintedDateTime As Global.System.Nullable(Of Date),  _
                    ByVal ForfeitureID As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(TransactionID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(Qty1,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(Qty2,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(Qty5,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(Qty10,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(Qty20,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(Qty50,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(Qty100,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(TaxAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(TaxClrAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(IsIndigent,Boolean)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(TaxCreditAmount,Integer)
            If (CaseNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CaseNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(CaseNumber,String)
            End If
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(IsCancelled,Boolean)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(Condition1,Boolean)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(Condition2,Boolean)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(Condition3,Boolean)
            If (CustomCondition Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CustomCondition")
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(CustomCondition,String)
            End If
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(CourtDate,Date)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(CourtContactID,Integer)
            If (AddItemNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AddItemNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(AddItemNumber,String)
            End If
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(BondStatus,Integer)
            If (WarrantNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WarrantNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(WarrantNumber,String)
            End If
            If (CitationNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CitationNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(CitationNumber,String)
            End If
            If (ArrestNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ArrestNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(ArrestNumber,String)
            End If
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(DisburseTransactionID,Integer)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(IgnoreBondRelease,Boolean)
            Me.Adapter.InsertCommand.Parameters(27).Value = CType(Qty1Cent,Short)
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(Qty5Cent,Short)
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(Qty10Cent,Short)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(Qty25Cent,Short)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(Qty100Cent,Short)
            If (DepositorName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorName")
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(DepositorName,String)
            End If
            If (DepositorAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorAddress")
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(DepositorAddress,String)
            End If
            Me.Adapter.InsertCommand.Parameters(34).Value = CType(CaseClosed,Boolean)
            Me.Adapter.InsertCommand.Parameters(35).Value = CType(BondFeeAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(36).Value = CType(BondFeeCollected,Integer)
            If (CauseNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CauseNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(CauseNumber,String)
            End If
            If (BusAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusAddress")
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(BusAddress,String)
            End If
            If (BusCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusCity")
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(BusCity,String)
            End If
            If (BusState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusState")
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(BusState,String)
            End If
            If (BusZipCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusZipCode")
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(BusZipCode,String)
            End If
            If (VendorID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VendorID")
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(VendorID,String)
            End If
            If (Courtroom Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Courtroom")
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Courtroom,String)
            End If
            Me.Adapter.InsertCommand.Parameters(44).Value = CType(BankingFee,Integer)
            If (StateID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("StateID")
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(StateID,String)
            End If
            If (SocialSecurityNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SocialSecurityNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(SocialSecurityNumber,String)
            End If
            If (InstitutionName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("InstitutionName")
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(InstitutionName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(48).Value = CType(IsExported,Boolean)
            Me.Adapter.InsertCommand.Parameters(49).Value = CType(PayPeriodStartDate,Date)
            Me.Adapter.InsertCommand.Parameters(50).Value = CType(PayPeriodEndDate,Date)
            Me.Adapter.InsertCommand.Parameters(51).Value = CType(PayrollDaysPaid,Integer)
            Me.Adapter.InsertCommand.Parameters(52).Value = CType(HoldRemoveDate,Date)
            Me.Adapter.InsertCommand.Parameters(53).Value = CType(TargetBankAccountID,Integer)
            Me.Adapter.InsertCommand.Parameters(54).Value = CType(PayrollHoursPaid,Integer)
            Me.Adapter.InsertCommand.Parameters(55).Value = CType(PayrollOTHoursPaid,Integer)
            Me.Adapter.InsertCommand.Parameters(56).Value = CType(PayrollBonusPaid,Integer)
            Me.Adapter.InsertCommand.Parameters(57).Value = CType(BondPercentDeposit,Boolean)
            Me.Adapter.InsertCommand.Parameters(58).Value = CType(BondOffenseDate,Date)
            If (SignatureGuid Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SignatureGuid")
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(SignatureGuid,String)
            End If
            Me.Adapter.InsertCommand.Parameters(60).Value = CType(Qty50Cent,Integer)
            Me.Adapter.InsertCommand.Parameters(61).Value = CType(Printed,Boolean)
            Me.Adapter.InsertCommand.Parameters(62).Value = CType(InitialCollectBalance,Integer)
            If (DebtNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DebtNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(DebtNumber,String)
            End If
            Me.Adapter.InsertCommand.Parameters(64).Value = CType(RedirectEntityId,Integer)
            Me.Adapter.InsertCommand.Parameters(65).Value = CType(AchFundingTransID,Integer)
            Me.Adapter.InsertCommand.Parameters(66).Value = CType(RefundedBondID,Integer)
            Me.Adapter.InsertCommand.Parameters(67).Value = CType(BondRefundAmount,Integer)
            If (RemoteLoadTransID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RemoteLoadTransID")
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(RemoteLoadTransID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(69).Value = CType(SecondBankingFee,Integer)
            If (BookingID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BookingID")
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(BookingID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(71).Value = CType(SecondBondFeeAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(72).Value = CType(SecondBondFeeCollected,Integer)
            Me.Adapter.InsertCommand.Parameters(73).Value = CType(RemittanceTransID,Integer)
            Me.Adapter.InsertCommand.Parameters(74).Value = CType(PaymentPlanID,Integer)
            Me.Adapter.InsertCommand.Parameters(75).Value = CType(ScheduledPaymentDate,Date)
            Me.Adapter.InsertCommand.Parameters(76).Value = CType(SettlementPullFundingID,Integer)
            Me.Adapter.InsertCommand.Parameters(77).Value = CType(SettlementSendFundingID,Integer)
            Me.Adapter.InsertCommand.Parameters(78).Value = CType(IsConfirmed,Boolean)
            Me.Adapter.InsertCommand.Parameters(79).Value = CType(ExportBatchDate,Date)
            Me.Adapter.InsertCommand.Parameters(80).Value = CType(IsCollect,Boolean)
            Me.Adapter.InsertCommand.Parameters(81).Value = CType(RemoteEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(82).Value = CType(PostingID,Integer)
            Me.Adapter.InsertCommand.Parameters(83).Value = CType(GrossAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(84).Value = CType(SubType,Byte)
            If (DepositorPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorPhone")
            Else
                Me.Adapter.InsertCommand.Parameters(85).Value = CType(DepositorPhone,String)
            End If
            If (DepositorZip Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorZip")
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(DepositorZip,String)
            End If
            If (IsVending.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(IsVending.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (DepositorDOB.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(88).Value = CType(DepositorDOB.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(88).Value = Global.System.DBNull.Value
            End If
            If (CheckPrintedDateTime.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(89).Value = CType(CheckPrintedDateTime.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (ForfeitureID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(90).Value = CType(ForfeitureID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(90).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
