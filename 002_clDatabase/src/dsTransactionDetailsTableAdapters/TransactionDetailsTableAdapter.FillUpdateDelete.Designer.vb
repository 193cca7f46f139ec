Namespace dsTransactionDetailsTableAdapters
    
    Partial Public Class TransactionDetailsTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB18ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT TransactionDetailID, TransactionID, Qty1, Qty2, Qty5, Qty10, Qty20, Qty50," & _
                " Qty100, TaxAmount, TaxClrAmount, IsIndigent, TaxCreditAmount, CaseNumber, IsCa" & _
                "ncelled, Condition1, Condition2, Condition3, CustomCondition, CourtDate, CourtCo" & _
                "ntactID, AddItemNumber, BondStatus, WarrantNumber, CitationNumber, ArrestNumber," & _
                " DisburseTransactionID, IgnoreBondRelease, Qty1Cent, Qty5Cent, Qty10Cent, Qty25C" & _
                "ent, Qty100Cent, DepositorName, DepositorAddress, CaseClosed, BondFeeAmount, Bon" & _
                "dFeeCollected, CauseNumber, BusAddress, BusCity, BusState, BusZipCode, VendorID," & _
                " Courtroom, BankingFee, StateID, SocialSecurityNumber, InstitutionName, IsExporte" & _
                "d, PayPeriodStartDate, PayPeriodEndDate, PayrollDaysPaid, HoldRemoveDate, TargetB" & _
                "ankAccountID, PayrollHoursPaid, PayrollOTHoursPaid, PayrollBonusPaid, BondPercent" & _
                "Deposit, BondOffenseDate, SignatureGuid, Qty50Cent, Printed, InitialCollectBalan" & _
                "ce, DebtNumber, RedirectEntityId, AchFundingTransID, RefundedBondID, BondRefundA" & _
                "mount, RemoteLoadTransID, SecondBankingFee, BookingID, SecondBondFeeAmount, Seco" & _
                "ndBondFeeCollected, RemittanceTransID, PaymentPlanID, ScheduledPaymentDate, Sett" & _
                "lementPullFundingID, SettlementSendFundingID, IsConfirmed, ExportBatchDate, IsCo" & _
                "llect, RemoteEntityID, PostingID, GrossAmount, SubType, DepositorPhone, Deposito" & _
                "rZip, IsVending, DepositorDOB, CheckPrintedDateTime, ForfeitureID FROM dbo.Trans" & _
                "actionDetails"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsTransactionDetails.TransactionDetailsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsTransactionDetails.TransactionDetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsTransactionDetails.TransactionDetailsDataTable = New dsTransactionDetails.TransactionDetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsTransactionDetails.TransactionDetailsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsTransactionDetails) As Integer
            Return Me.Adapter.Update(dataSet, "TransactionDetails")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_TransactionDetailID As Integer, ByVal Original_TransactionID As Integer, ByVal Original_Qty1 As Integer, ByVal Original_Qty2 As Integer, ByVal Original_Qty5 As Integer, ByVal Original_Qty10 As Integer, ByVal Original_Qty20 As Integer, ByVal Original_Qty50 As Integer, ByVal Original_Qty100 As Integer, ByVal Original_TaxAmount As Integer, ByVal Original_TaxClrAmount As Integer, ByVal Original_IsIndigent As Boolean, ByVal Original_TaxCreditAmount As Integer, ByVal Original_CaseNumber As String, ByVal Original_IsCancelled As Boolean, ByVal Original_Condition1 As Boolean, ByVal Original_Condition2 As Boolean, ByVal Original_Condition3 As Boolean, ByVal Original_CustomCondition As String, ByVal Original_CourtDate As Date, ByVal Original_CourtContactID As Integer, ByVal Original_AddItemNumber As String, ByVal Original_BondStatus As Integer, ByVal Original_WarrantNumber As String, ByVal Original_CitationNumber As String, ByVal Original_ArrestNumber As String, ByVal Original_DisburseTransactionID As Integer, ByVal Original_IgnoreBondRelease As Boolean, ByVal Original_Qty1Cent As Short, ByVal Original_Qty5Cent As Short, ByVal Original_Qty10Cent As Short, ByVal Original_Qty25Cent As Short, ByVal Original_Qty100Cent As Short, ByVal Original_DepositorName As String, ByVal Original_DepositorAddress As String, ByVal Original_CaseClosed As Boolean, ByVal Original_BondFeeAmount As Integer, ByVal Original_BondFeeCollected As Integer, ByVal Original_CauseNumber As String, ByVal Original_BusAddress As String, ByVal Original_BusCity As String, ByVal Original_BusState As String, ByVal Original_BusZipCode As String, ByVal Original_VendorID As String, ByVal Original_Courtroom As String, ByVal Original_BankingFee As Integer, ByVal Original_StateID As String, ByVal Original_SocialSecurityNumber As String, ByVal Original_InstitutionName As String, ByVal Original_IsExported As Boolean, ByVal Original_PayPeriodStartDate As Date, ByVal Original_PayPeriodEndDate As Date, ByVal Original_PayrollDaysPaid As Integer, ByVal Original_HoldRemoveDate As Date, ByVal Original_TargetBankAccountID As Integer, ByVal Original_PayrollHoursPaid As Integer, ByVal Original_PayrollOTHoursPaid As Integer, ByVal Original_PayrollBonusPaid As Integer, ByVal Original_BondPercentDeposit As Boolean, ByVal Original_BondOffenseDate As Date, ByVal Original_SignatureGuid As String, ByVal Original_Qty50Cent As Integer, ByVal Original_Printed As Boolean, ByVal Original_InitialCollectBalance As Integer, ByVal Original_DebtNumber As String, ByVal Original_RedirectEntityId As Integer, ByVal Original_AchFundingTransID As Integer, ByVal Original_RefundedBondID As Integer, ByVal Original_BondRefundAmount As Integer, ByVal Original_RemoteLoadTransID As String, ByVal Original_SecondBankingFee As Integer, ByVal Original_BookingID As String, ByVal Original_SecondBondFeeAmount As Integer, ByVal Original_SecondBondFeeCollected As Integer, ByVal Original_RemittanceTransID As Integer, ByVal Original_PaymentPlanID As Integer, ByVal Original_ScheduledPaymentDate As Date, ByVal Original_SettlementPullFundingID As Integer, ByVal Original_SettlementSendFundingID As Integer, ByVal Original_IsConfirmed As Boolean, ByVal Original_ExportBatchDate As Date, ByVal Original_IsCollect As Boolean, ByVal Original_RemoteEntityID As Integer, ByVal Original_PostingID As Integer, ByVal Original_GrossAmount As Integer, ByVal Original_SubType As Byte, ByVal Original_DepositorPhone As String, ByVal Original_DepositorZip As String, ByVal Original_IsVending As Global.System.Nullable(Of Boolean), ByVal Original_DepositorDOB As Global.System.Nullable(Of Date), ByVal Original_CheckPrintedDateTime As Global.System.Nullable(Of Date), ByVal Original_ForfeitureID As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_TransactionDetailID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Qty1,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Qty2,Integer)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Qty5,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Qty10,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Qty20,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Qty50,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Qty100,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_TaxAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_TaxClrAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_IsIndigent,Boolean)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_TaxCreditAmount,Integer)
            If (Original_CaseNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CaseNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_CaseNumber,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_IsCancelled,Boolean)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Condition1,Boolean)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_Condition2,Boolean)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_Condition3,Boolean)
            If (Original_CustomCondition Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CustomCondition")
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_CustomCondition,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_CourtDate,Date)
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_CourtContactID,Integer)
            If (Original_AddItemNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AddItemNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_AddItemNumber,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_BondStatus,Integer)
            If (Original_WarrantNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_WarrantNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_WarrantNumber,String)
            End If
            If (Original_CitationNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CitationNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_CitationNumber,String)
            End If
            If (Original_ArrestNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ArrestNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_ArrestNumber,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_DisburseTransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_IgnoreBondRelease,Boolean)
            Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_Qty1Cent,Short)
            Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_Qty5Cent,Short)
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_Qty10Cent,Short)
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_Qty25Cent,Short)
            Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_Qty100Cent,Short)
            If (Original_DepositorName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DepositorName")
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_DepositorName,String)
            End If
            If (Original_DepositorAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DepositorAddress")
            Else
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_DepositorAddress,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_CaseClosed,Boolean)
            Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_BondFeeAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_BondFeeCollected,Integer)
            If (Original_CauseNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CauseNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_CauseNumber,String)
            End If
            If (Original_BusAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusAddress")
            Else
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_BusAddress,String)
            End If
            If (Original_BusCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusCity")
            Else
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_BusCity,String)
            End If
            If (Original_BusState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusState")
            Else
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_BusState,String)
            End If
            If (Original_BusZipCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusZipCode")
            Else
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_BusZipCode,String)
            End If
            If (Original_VendorID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_VendorID")
            Else
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(Original_VendorID,String)
            End If
            If (Original_Courtroom Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Courtroom")
            Else
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_Courtroom,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(45).Value = CType(Original_BankingFee,Integer)
            If (Original_StateID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_StateID")
            Else
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(Original_StateID,String)
            End If
            If (Original_SocialSecurityNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SocialSecurityNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(Original_SocialSecurityNumber,String)
            End If
            If (Original_InstitutionName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_InstitutionName")
            Else
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(Original_InstitutionName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(49).Value = CType(Original_IsExported,Boolean)
            Me.Adapter.DeleteCommand.Parameters(50).Value = CType(Original_PayPeriodStartDate,Date)
            Me.Adapter.DeleteCommand.Parameters(51).Value = CType(Original_PayPeriodEndDate,Date)
            Me.Adapter.DeleteCommand.Parameters(52).Value = CType(Original_PayrollDaysPaid,Integer)
            Me.Adapter.DeleteCommand.Parameters(53).Value = CType(Original_HoldRemoveDate,Date)
            Me.Adapter.DeleteCommand.Parameters(54).Value = CType(Original_TargetBankAccountID,Integer)
            Me.Adapter.DeleteCommand.Parameters(55).Value = CType(Original_PayrollHoursPaid,Integer)
            Me.Adapter.DeleteCommand.Parameters(56).Value = CType(Original_PayrollOTHoursPaid,Integer)
            Me.Adapter.DeleteCommand.Parameters(57).Value = CType(Original_PayrollBonusPaid,Integer)
            Me.Adapter.DeleteCommand.Parameters(58).Value = CType(Original_BondPercentDeposit,Boolean)
            Me.Adapter.DeleteCommand.Parameters(59).Value = CType(Original_BondOffenseDate,Date)
            If (Original_SignatureGuid Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SignatureGuid")
            Else
                Me.Adapter.DeleteCommand.Parameters(60).Value = CType(Original_SignatureGuid,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(61).Value = CType(Original_Qty50Cent,Integer)
            Me.Adapter.DeleteCommand.Parameters(62).Value = CType(Original_Printed,Boolean)
            Me.Adapter.DeleteCommand.Parameters(63).Value = CType(Original_InitialCollectBalance,Integer)
            If (Original_DebtNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DebtNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(64).Value = CType(Original_DebtNumber,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(65).Value = CType(Original_RedirectEntityId,Integer)
            Me.Adapter.DeleteCommand.Parameters(66).Value = CType(Original_AchFundingTransID,Integer)
            Me.Adapter.DeleteCommand.Parameters(67).Value = CType(Original_RefundedBondID,Integer)
            Me.Adapter.DeleteCommand.Parameters(68).Value = CType(Original_BondRefundAmount,Integer)
            If (Original_RemoteLoadTransID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RemoteLoadTransID")
            Else
                Me.Adapter.DeleteCommand.Parameters(69).Value = CType(Original_RemoteLoadTransID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(70).Value = CType(Original_SecondBankingFee,Integer)
            If (Original_BookingID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BookingID")
            Else
                Me.Adapter.DeleteCommand.Parameters(71).Value = CType(Original_BookingID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(72).Value = CType(Original_SecondBondFeeAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(73).Value = CType(Original_SecondBondFeeCollected,Integer)
            Me.Adapter.DeleteCommand.Parameters(74).Value = CType(Original_RemittanceTransID,Integer)
            Me.Adapter.DeleteCommand.Parameters(75).Value = CType(Original_PaymentPlanID,Integer)
            Me.Adapter.DeleteCommand.Parameters(76).Value = CType(Original_ScheduledPaymentDate,Date)
            Me.Adapter.DeleteCommand.Parameters(77).Value = CType(Original_SettlementPullFundingID,Integer)
            Me.Adapter.DeleteCommand.Parameters(78).Value = CType(Original_SettlementSendFundingID,Integer)
            Me.Adapter.DeleteCommand.Parameters(79).Value = CType(Original_IsConfirmed,Boolean)
            Me.Adapter.DeleteCommand.Parameters(80).Value = CType(Original_ExportBatchDate,Date)
            Me.Adapter.DeleteCommand.Parameters(81).Value = CType(Original_IsCollect,Boolean)
            Me.Adapter.DeleteCommand.Parameters(82).Value = CType(Original_RemoteEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(83).Value = CType(Original_PostingID,Integer)
            Me.Adapter.DeleteCommand.Parameters(84).Value = CType(Original_GrossAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(85).Value = CType(Original_SubType,Byte)
            If (Original_DepositorPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DepositorPhone")
            Else
                Me.Adapter.DeleteCommand.Parameters(86).Value = CType(Original_DepositorPhone,String)
            End If
            If (Original_DepositorZip Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DepositorZip")
            Else
                Me.Adapter.DeleteCommand.Parameters(87).Value = CType(Original_DepositorZip,String)
            End If
            If (Original_IsVending.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(89).Value = CType(Original_IsVending.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (Original_DepositorDOB.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(91).Value = CType(Original_DepositorDOB.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(91).Value = Global.System.DBNull.Value
            End If
            If (Original_CheckPrintedDateTime.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(93).Value = CType(Original_CheckPrintedDateTime.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(93).Value = Global.System.DBNull.Value
            End If
            If (Original_ForfeitureID.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(95).Value = CType(Original_ForfeitureID.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(95).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
