Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the TransactionDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsTransactionDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsTransactionDetails"
        Me.Tables.Add(New TransactionDetailsDataTable())
    End Sub

    Public ReadOnly Property TransactionDetails() As TransactionDetailsDataTable
        Get
            Return CType(Me.Tables("TransactionDetails"), TransactionDetailsDataTable)
        End Get
    End Property

    Partial Public Class TransactionDetailsDataTable
        Inherits TypedDataTable(Of TransactionDetailsRow)

        Public Sub New()
            MyBase.New("TransactionDetails")
            Me.AddColumn("TransactionDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty1", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty2", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty5", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty10", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty20", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty50", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty100", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TaxAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxClrAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsIndigent", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("TaxCreditAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CaseNumber", GetType(String), AllowNull:=False, MaxLength:=63, DefaultValue:="")
            Me.AddColumn("IsCancelled", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("Condition1", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("Condition2", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("Condition3", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("CustomCondition", GetType(String), AllowNull:=False, MaxLength:=255, DefaultValue:="")
            Me.AddColumn("CourtDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("CourtContactID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AddItemNumber", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("BondStatus", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WarrantNumber", GetType(String), AllowNull:=False, MaxLength:=63, DefaultValue:="")
            Me.AddColumn("CitationNumber", GetType(String), AllowNull:=False, MaxLength:=63, DefaultValue:="")
            Me.AddColumn("ArrestNumber", GetType(String), AllowNull:=False, MaxLength:=63, DefaultValue:="")
            Me.AddColumn("DisburseTransactionID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IgnoreBondRelease", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("Qty1Cent", GetType(Short), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Qty5Cent", GetType(Short), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Qty10Cent", GetType(Short), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Qty25Cent", GetType(Short), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Qty100Cent", GetType(Short), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DepositorName", GetType(String), AllowNull:=False, MaxLength:=35, DefaultValue:="")
            Me.AddColumn("DepositorAddress", GetType(String), AllowNull:=False, MaxLength:=75, DefaultValue:="")
            Me.AddColumn("CaseClosed", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("BondFeeAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BondFeeCollected", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CauseNumber", GetType(String), AllowNull:=False, MaxLength:=63, DefaultValue:="")
            Me.AddColumn("BusAddress", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("BusCity", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("BusState", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("BusZipCode", GetType(String), AllowNull:=False, MaxLength:=15, DefaultValue:="")
            Me.AddColumn("VendorID", GetType(String), AllowNull:=False, MaxLength:=10, DefaultValue:="")
            Me.AddColumn("Courtroom", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("BankingFee", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("StateID", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("SocialSecurityNumber", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("InstitutionName", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("IsExported", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("PayPeriodStartDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("PayPeriodEndDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("PayrollDaysPaid", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("HoldRemoveDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("TargetBankAccountID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PayrollHoursPaid", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PayrollOTHoursPaid", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PayrollBonusPaid", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BondPercentDeposit", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("BondOffenseDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("SignatureGuid", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("Qty50Cent", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Printed", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("InitialCollectBalance", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DebtNumber", GetType(String), AllowNull:=False, MaxLength:=100, DefaultValue:="")
            Me.AddColumn("RedirectEntityId", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AchFundingTransID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("RefundedBondID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BondRefundAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("RemoteLoadTransID", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("SecondBankingFee", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BookingID", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="0")
            Me.AddColumn("SecondBondFeeAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SecondBondFeeCollected", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("RemittanceTransID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PaymentPlanID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ScheduledPaymentDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("SettlementPullFundingID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SettlementSendFundingID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsConfirmed", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ExportBatchDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("IsCollect", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("RemoteEntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PostingID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("GrossAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SubType", GetType(Byte), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DepositorPhone", GetType(String), AllowNull:=False, MaxLength:=25, DefaultValue:="")
            Me.AddColumn("DepositorZip", GetType(String), AllowNull:=False, MaxLength:=15, DefaultValue:="")
            Me.AddColumn("IsVending", GetType(Boolean))
            Me.AddColumn("DepositorDOB", GetType(Date))
            Me.AddColumn("CheckPrintedDateTime", GetType(Date))
            Me.AddColumn("ForfeitureID", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("TransactionDetailID")}
        End Sub

        Public Function NewTransactionDetailsRow() As TransactionDetailsRow
            Return CType(Me.NewRow, TransactionDetailsRow)
        End Function

        Public Sub AddTransactionDetailsRow(ByVal row As TransactionDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class TransactionDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TransactionDetailID() As Integer
            Get
                Return CType(Me.GetValue("TransactionDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionDetailID") = value
            End Set
        End Property

        Public Property TransactionID() As Integer
            Get
                Return CType(Me.GetValue("TransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionID") = value
            End Set
        End Property

        Public Property Qty1() As Integer
            Get
                Return CType(Me.GetValue("Qty1"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty1") = value
            End Set
        End Property

        Public Property Qty2() As Integer
            Get
                Return CType(Me.GetValue("Qty2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty2") = value
            End Set
        End Property

        Public Property Qty5() As Integer
            Get
                Return CType(Me.GetValue("Qty5"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty5") = value
            End Set
        End Property

        Public Property Qty10() As Integer
            Get
                Return CType(Me.GetValue("Qty10"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty10") = value
            End Set
        End Property

        Public Property Qty20() As Integer
            Get
                Return CType(Me.GetValue("Qty20"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty20") = value
            End Set
        End Property

        Public Property Qty50() As Integer
            Get
                Return CType(Me.GetValue("Qty50"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty50") = value
            End Set
        End Property

        Public Property Qty100() As Integer
            Get
                Return CType(Me.GetValue("Qty100"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty100") = value
            End Set
        End Property

        Public Property TaxAmount() As Integer
            Get
                Return CType(Me.GetValue("TaxAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmount") = value
            End Set
        End Property

        Public Property TaxClrAmount() As Integer
            Get
                Return CType(Me.GetValue("TaxClrAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxClrAmount") = value
            End Set
        End Property

        Public Property IsIndigent() As Boolean
            Get
                Return CType(Me.GetValue("IsIndigent"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsIndigent") = value
            End Set
        End Property

        Public Property TaxCreditAmount() As Integer
            Get
                Return CType(Me.GetValue("TaxCreditAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxCreditAmount") = value
            End Set
        End Property

        Public Property CaseNumber() As String
            Get
                Return CType(Me.GetValue("CaseNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("CaseNumber") = value
            End Set
        End Property

        Public Property IsCancelled() As Boolean
            Get
                Return CType(Me.GetValue("IsCancelled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsCancelled") = value
            End Set
        End Property

        Public Property Condition1() As Boolean
            Get
                Return CType(Me.GetValue("Condition1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Condition1") = value
            End Set
        End Property

        Public Property Condition2() As Boolean
            Get
                Return CType(Me.GetValue("Condition2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Condition2") = value
            End Set
        End Property

        Public Property Condition3() As Boolean
            Get
                Return CType(Me.GetValue("Condition3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Condition3") = value
            End Set
        End Property

        Public Property CustomCondition() As String
            Get
                Return CType(Me.GetValue("CustomCondition"), String)
            End Get
            Set(ByVal value As String)
                Me("CustomCondition") = value
            End Set
        End Property

        Public Property CourtDate() As Date
            Get
                Return CType(Me.GetValue("CourtDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("CourtDate") = value
            End Set
        End Property

        Public Property CourtContactID() As Integer
            Get
                Return CType(Me.GetValue("CourtContactID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CourtContactID") = value
            End Set
        End Property

        Public Property AddItemNumber() As String
            Get
                Return CType(Me.GetValue("AddItemNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("AddItemNumber") = value
            End Set
        End Property

        Public Property BondStatus() As Integer
            Get
                Return CType(Me.GetValue("BondStatus"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BondStatus") = value
            End Set
        End Property

        Public Property WarrantNumber() As String
            Get
                Return CType(Me.GetValue("WarrantNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("WarrantNumber") = value
            End Set
        End Property

        Public Property CitationNumber() As String
            Get
                Return CType(Me.GetValue("CitationNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("CitationNumber") = value
            End Set
        End Property

        Public Property ArrestNumber() As String
            Get
                Return CType(Me.GetValue("ArrestNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("ArrestNumber") = value
            End Set
        End Property

        Public Property DisburseTransactionID() As Integer
            Get
                Return CType(Me.GetValue("DisburseTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DisburseTransactionID") = value
            End Set
        End Property

        Public Property IgnoreBondRelease() As Boolean
            Get
                Return CType(Me.GetValue("IgnoreBondRelease"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IgnoreBondRelease") = value
            End Set
        End Property

        Public Property Qty1Cent() As Short
            Get
                Return CType(Me.GetValue("Qty1Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty1Cent") = value
            End Set
        End Property

        Public Property Qty5Cent() As Short
            Get
                Return CType(Me.GetValue("Qty5Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty5Cent") = value
            End Set
        End Property

        Public Property Qty10Cent() As Short
            Get
                Return CType(Me.GetValue("Qty10Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty10Cent") = value
            End Set
        End Property

        Public Property Qty25Cent() As Short
            Get
                Return CType(Me.GetValue("Qty25Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty25Cent") = value
            End Set
        End Property

        Public Property Qty100Cent() As Short
            Get
                Return CType(Me.GetValue("Qty100Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty100Cent") = value
            End Set
        End Property

        Public Property DepositorName() As String
            Get
                Return CType(Me.GetValue("DepositorName"), String)
            End Get
            Set(ByVal value As String)
                Me("DepositorName") = value
            End Set
        End Property

        Public Property DepositorAddress() As String
            Get
                Return CType(Me.GetValue("DepositorAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("DepositorAddress") = value
            End Set
        End Property

        Public Property CaseClosed() As Boolean
            Get
                Return CType(Me.GetValue("CaseClosed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CaseClosed") = value
            End Set
        End Property

        Public Property BondFeeAmount() As Integer
            Get
                Return CType(Me.GetValue("BondFeeAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BondFeeAmount") = value
            End Set
        End Property

        Public Property BondFeeCollected() As Integer
            Get
                Return CType(Me.GetValue("BondFeeCollected"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BondFeeCollected") = value
            End Set
        End Property

        Public Property CauseNumber() As String
            Get
                Return CType(Me.GetValue("CauseNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("CauseNumber") = value
            End Set
        End Property

        Public Property BusAddress() As String
            Get
                Return CType(Me.GetValue("BusAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("BusAddress") = value
            End Set
        End Property

        Public Property BusCity() As String
            Get
                Return CType(Me.GetValue("BusCity"), String)
            End Get
            Set(ByVal value As String)
                Me("BusCity") = value
            End Set
        End Property

        Public Property BusState() As String
            Get
                Return CType(Me.GetValue("BusState"), String)
            End Get
            Set(ByVal value As String)
                Me("BusState") = value
            End Set
        End Property

        Public Property BusZipCode() As String
            Get
                Return CType(Me.GetValue("BusZipCode"), String)
            End Get
            Set(ByVal value As String)
                Me("BusZipCode") = value
            End Set
        End Property

        Public Property VendorID() As String
            Get
                Return CType(Me.GetValue("VendorID"), String)
            End Get
            Set(ByVal value As String)
                Me("VendorID") = value
            End Set
        End Property

        Public Property Courtroom() As String
            Get
                Return CType(Me.GetValue("Courtroom"), String)
            End Get
            Set(ByVal value As String)
                Me("Courtroom") = value
            End Set
        End Property

        Public Property BankingFee() As Integer
            Get
                Return CType(Me.GetValue("BankingFee"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BankingFee") = value
            End Set
        End Property

        Public Property StateID() As String
            Get
                Return CType(Me.GetValue("StateID"), String)
            End Get
            Set(ByVal value As String)
                Me("StateID") = value
            End Set
        End Property

        Public Property SocialSecurityNumber() As String
            Get
                Return CType(Me.GetValue("SocialSecurityNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("SocialSecurityNumber") = value
            End Set
        End Property

        Public Property InstitutionName() As String
            Get
                Return CType(Me.GetValue("InstitutionName"), String)
            End Get
            Set(ByVal value As String)
                Me("InstitutionName") = value
            End Set
        End Property

        Public Property IsExported() As Boolean
            Get
                Return CType(Me.GetValue("IsExported"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsExported") = value
            End Set
        End Property

        Public Property PayPeriodStartDate() As Date
            Get
                Return CType(Me.GetValue("PayPeriodStartDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("PayPeriodStartDate") = value
            End Set
        End Property

        Public Property PayPeriodEndDate() As Date
            Get
                Return CType(Me.GetValue("PayPeriodEndDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("PayPeriodEndDate") = value
            End Set
        End Property

        Public Property PayrollDaysPaid() As Integer
            Get
                Return CType(Me.GetValue("PayrollDaysPaid"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayrollDaysPaid") = value
            End Set
        End Property

        Public Property HoldRemoveDate() As Date
            Get
                Return CType(Me.GetValue("HoldRemoveDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("HoldRemoveDate") = value
            End Set
        End Property

        Public Property TargetBankAccountID() As Integer
            Get
                Return CType(Me.GetValue("TargetBankAccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TargetBankAccountID") = value
            End Set
        End Property

        Public Property PayrollHoursPaid() As Integer
            Get
                Return CType(Me.GetValue("PayrollHoursPaid"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayrollHoursPaid") = value
            End Set
        End Property

        Public Property PayrollOTHoursPaid() As Integer
            Get
                Return CType(Me.GetValue("PayrollOTHoursPaid"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayrollOTHoursPaid") = value
            End Set
        End Property

        Public Property PayrollBonusPaid() As Integer
            Get
                Return CType(Me.GetValue("PayrollBonusPaid"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayrollBonusPaid") = value
            End Set
        End Property

        Public Property BondPercentDeposit() As Boolean
            Get
                Return CType(Me.GetValue("BondPercentDeposit"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BondPercentDeposit") = value
            End Set
        End Property

        Public Property BondOffenseDate() As Date
            Get
                Return CType(Me.GetValue("BondOffenseDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("BondOffenseDate") = value
            End Set
        End Property

        Public Property SignatureGuid() As String
            Get
                Return CType(Me.GetValue("SignatureGuid"), String)
            End Get
            Set(ByVal value As String)
                Me("SignatureGuid") = value
            End Set
        End Property

        Public Property Qty50Cent() As Integer
            Get
                Return CType(Me.GetValue("Qty50Cent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty50Cent") = value
            End Set
        End Property

        Public Property Printed() As Boolean
            Get
                Return CType(Me.GetValue("Printed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Printed") = value
            End Set
        End Property

        Public Property InitialCollectBalance() As Integer
            Get
                Return CType(Me.GetValue("InitialCollectBalance"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InitialCollectBalance") = value
            End Set
        End Property

        Public Property DebtNumber() As String
            Get
                Return CType(Me.GetValue("DebtNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("DebtNumber") = value
            End Set
        End Property

        Public Property RedirectEntityId() As Integer
            Get
                Return CType(Me.GetValue("RedirectEntityId"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RedirectEntityId") = value
            End Set
        End Property

        Public Property AchFundingTransID() As Integer
            Get
                Return CType(Me.GetValue("AchFundingTransID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AchFundingTransID") = value
            End Set
        End Property

        Public Property RefundedBondID() As Integer
            Get
                Return CType(Me.GetValue("RefundedBondID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RefundedBondID") = value
            End Set
        End Property

        Public Property BondRefundAmount() As Integer
            Get
                Return CType(Me.GetValue("BondRefundAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BondRefundAmount") = value
            End Set
        End Property

        Public Property RemoteLoadTransID() As String
            Get
                Return CType(Me.GetValue("RemoteLoadTransID"), String)
            End Get
            Set(ByVal value As String)
                Me("RemoteLoadTransID") = value
            End Set
        End Property

        Public Property SecondBankingFee() As Integer
            Get
                Return CType(Me.GetValue("SecondBankingFee"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SecondBankingFee") = value
            End Set
        End Property

        Public Property BookingID() As String
            Get
                Return CType(Me.GetValue("BookingID"), String)
            End Get
            Set(ByVal value As String)
                Me("BookingID") = value
            End Set
        End Property

        Public Property SecondBondFeeAmount() As Integer
            Get
                Return CType(Me.GetValue("SecondBondFeeAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SecondBondFeeAmount") = value
            End Set
        End Property

        Public Property SecondBondFeeCollected() As Integer
            Get
                Return CType(Me.GetValue("SecondBondFeeCollected"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SecondBondFeeCollected") = value
            End Set
        End Property

        Public Property RemittanceTransID() As Integer
            Get
                Return CType(Me.GetValue("RemittanceTransID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RemittanceTransID") = value
            End Set
        End Property

        Public Property PaymentPlanID() As Integer
            Get
                Return CType(Me.GetValue("PaymentPlanID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PaymentPlanID") = value
            End Set
        End Property

        Public Property ScheduledPaymentDate() As Date
            Get
                Return CType(Me.GetValue("ScheduledPaymentDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ScheduledPaymentDate") = value
            End Set
        End Property

        Public Property SettlementPullFundingID() As Integer
            Get
                Return CType(Me.GetValue("SettlementPullFundingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SettlementPullFundingID") = value
            End Set
        End Property

        Public Property SettlementSendFundingID() As Integer
            Get
                Return CType(Me.GetValue("SettlementSendFundingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SettlementSendFundingID") = value
            End Set
        End Property

        Public Property IsConfirmed() As Boolean
            Get
                Return CType(Me.GetValue("IsConfirmed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsConfirmed") = value
            End Set
        End Property

        Public Property ExportBatchDate() As Date
            Get
                Return CType(Me.GetValue("ExportBatchDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ExportBatchDate") = value
            End Set
        End Property

        Public Property IsCollect() As Boolean
            Get
                Return CType(Me.GetValue("IsCollect"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsCollect") = value
            End Set
        End Property

        Public Property RemoteEntityID() As Integer
            Get
                Return CType(Me.GetValue("RemoteEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RemoteEntityID") = value
            End Set
        End Property

        Public Property PostingID() As Integer
            Get
                Return CType(Me.GetValue("PostingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PostingID") = value
            End Set
        End Property

        Public Property GrossAmount() As Integer
            Get
                Return CType(Me.GetValue("GrossAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GrossAmount") = value
            End Set
        End Property

        Public Property SubType() As Byte
            Get
                Return CType(Me.GetValue("SubType"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("SubType") = value
            End Set
        End Property

        Public Property DepositorPhone() As String
            Get
                Return CType(Me.GetValue("DepositorPhone"), String)
            End Get
            Set(ByVal value As String)
                Me("DepositorPhone") = value
            End Set
        End Property

        Public Property DepositorZip() As String
            Get
                Return CType(Me.GetValue("DepositorZip"), String)
            End Get
            Set(ByVal value As String)
                Me("DepositorZip") = value
            End Set
        End Property

        Public Property IsVending() As Boolean
            Get
                Return CType(Me.GetValue("IsVending"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsVending") = value
            End Set
        End Property

        Public Property DepositorDOB() As Date
            Get
                Return CType(Me.GetValue("DepositorDOB"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DepositorDOB") = value
            End Set
        End Property

        Public Property CheckPrintedDateTime() As Date
            Get
                Return CType(Me.GetValue("CheckPrintedDateTime"), Date)
            End Get
            Set(ByVal value As Date)
                Me("CheckPrintedDateTime") = value
            End Set
        End Property

        Public Property ForfeitureID() As Integer
            Get
                Return CType(Me.GetValue("ForfeitureID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ForfeitureID") = value
            End Set
        End Property

        Public Function IsForfeitureIDNull() As Boolean
            Return Me.IsNull("ForfeitureID")
        End Function
    End Class
End Class
