''' <summary>
''' Wraps one row of the typed TransactionDetails table from the clDatabase dataset and exposes its
''' columns as typed properties on top of TableBase. The three constructors either create a new row
''' filled with defaults by NewData, in a fresh dataset or in one the caller supplies, or wrap a row
''' that already exists. Every constructor runs NewPrep first and NewPost last, and points both _row
''' and the base's _Baserow at the same row. Property setters write straight to the row, and string
''' values pass through TruncateStringForDB. Validate requires a TransactionID of at least 1, DBSave
''' hands rows to the base save routine with the TransactionDetails adapter, and Transaction lazily
''' loads the parent transaction by the row's TransactionID.
''' </summary>
Public Class TransactionDetail

    Inherits TableBase

    ''' <summary>
    ''' Every property below reads and writes this typed row. Each constructor also assigns it to
    ''' _Baserow, so the base class and this class work on one and the same row object.
    ''' </summary>
    Protected _row As clDatabase.dsTransactionDetails.TransactionDetailsRow

    ''' <summary>
    ''' Creates a dataset only to own the new row. The caller never gets that dataset back and
    ''' reaches the row only through this object.
    ''' </summary>
    Public Sub New()
        ' NewPrep runs before any row exists, and NewPost runs only after NewData has set _row and
        ' _Baserow. The other two constructors keep the same order.
        NewPrep()
        Dim ds As New clDatabase.dsTransactionDetails
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps the given row as it is. NewData is not called, so no defaults are written and the row
    ''' is not added to any table, and the properties return whatever values the row already holds.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsTransactionDetails.TransactionDetailsRow)
        NewPrep()
        _row = row
        ' The base class is pointed at the same row here, just as NewData does for newly created
        ' rows.
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new default-filled row to the caller's dataset rather than to a private one, so the
    ''' row lives in the caller's TransactionDetails table.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsTransactionDetails)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Takes a new row from the table, gives every listed column a neutral value, and only then
    ''' adds the row to the table. Because the method is public, calling it again on an existing
    ''' object replaces _row and _Baserow with a fresh row, and the previous row stays in its table.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsTransactionDetails)
        _row = ds.TransactionDetails.NewTransactionDetailsRow
        _Baserow = _row

        ' TransactionID starts at 0, which Validate rejects. A new detail therefore fails
        ' validation until a TransactionID of 1 or more is assigned.
        _row.TransactionID = 0
        _row.Qty1 = 0
        _row.Qty2 = 0
        _row.Qty5 = 0
        _row.Qty10 = 0
        _row.Qty20 = 0
        _row.Qty50 = 0
        _row.Qty100 = 0
        _row.Qty1Cent = 0
        _row.Qty5Cent = 0
        _row.Qty10Cent = 0
        _row.Qty25Cent = 0
        _row.Qty50Cent = 0
        _row.Qty100Cent = 0
        _row.TaxAmount = 0
        _row.TaxClrAmount = 0

        ' Flag columns are seeded with 0 here and read back as Boolean by their properties. This
        ' relies on VB's implicit conversion, in which 0 becomes False.
        _row.IsIndigent = 0
        _row.TaxCreditAmount = 0

        _row.CaseNumber = ""
        _row.IsCancelled = 0
        _row.Condition1 = 0
        _row.Condition2 = 0
        _row.Condition3 = 0
        _row.CustomCondition = ""
        ' Dates without a real value get sentinel dates instead of a null. CourtDate uses
        ' 1/1/1800, while the other dates below use 1/1/1900, so any test for an unset date has to
        ' compare against the right one.
        _row.CourtDate = #1/1/1800#
        _row.CourtContactID = 0
        _row.AddItemNumber = ""
        _row.BondStatus = 0 'BondStatuses.Unpaid
        _row.WarrantNumber = String.Empty
        _row.CitationNumber = String.Empty
        _row.ArrestNumber = String.Empty
        _row.DisburseTransactionID = 0
        _row.IgnoreBondRelease = 0
        _row.DepositorName = String.Empty
        _row.DepositorAddress = String.Empty
        _row.CaseClosed = 0
        _row.BondFeeAmount = 0
        _row.BondFeeCollected = 0
        _row.CauseNumber = String.Empty
        _row.BusAddress = ""
        _row.BusCity = ""
        _row.BusState = ""
        _row.BusZipCode = ""
        _row.VendorID = ""
        _row.Courtroom = ""
        _row.BankingFee = 0
        _row.StateID = ""
        _row.SocialSecurityNumber = ""
        ' Both pay period dates start at the same 1/1/1900 sentinel, and no code in this class
        ' keeps the start date before the end date.
        _row.PayPeriodEndDate = #1/1/1900#
        _row.PayPeriodStartDate = #1/1/1900#
        _row.PayrollDaysPaid = 0
        _row.HoldRemoveDate = #1/1/1900#
        _row.PayrollHoursPaid = 0
        _row.PayrollOTHoursPaid = 0
        _row.PayrollBonusPaid = 0
        _row.TargetBankAccountID = 0
        _row.InstitutionName = ""
        _row.IsExported = 0
        _row.BondPercentDeposit = 0
        _row.BondOffenseDate = #1/1/1900#
        _row.SignatureGuid = System.Guid.Empty.ToString
        _row.Printed = 0
        _row.InitialCollectBalance = 0
        _row.DebtNumber = ""
        _row.RedirectEntityId = 0
        _row.AchFundingTransID = 0
        _row.RefundedBondID = 0
        _row.BondRefundAmount = 0
        _row.RemoteLoadTransID = ""
        _row.SecondBankingFee = 0
        _row.BookingID = ""
        _row.SecondBondFeeAmount = 0
        _row.SecondBondFeeCollected = 0
        _row.RemittanceTransID = 0
        _row.PaymentPlanID = 0
        _row.ScheduledPaymentDate = #1/1/1900#
        _row.SettlementPullFundingID = 0
        _row.SettlementSendFundingID = 0
        _row.IsConfirmed = 0
        _row.ExportBatchDate = #1/1/1900#
        _row.IsCollect = 0
        _row.RemoteEntityID = 0
        _row.PostingID = 0
        _row.DepositorPhone = ""
        _row.DepositorZip = ""
        _row.GrossAmount = 0
        _row.SubType = 0
        _row.IsVending = 0
        ' DepositorDOB is the only date given as a string literal. It is converted implicitly to
        ' the column's type, and the DepositorDOB property reads it back as a Date.
        _row.DepositorDOB = "1900/01/01"
        _row.CheckPrintedDateTime = #1/1/1900#
        ' ForfeitureID gets 0 here, the same value its getter returns for a null. As a result, new
        ' rows and wrapped rows with no forfeiture read alike.
        _row.ForfeitureID = 0

        ' The row joins the table only after every column above has a value, so it enters the
        ' table fully populated.
        ds.TransactionDetails.AddTransactionDetailsRow(_row)
    End Sub

    ''' <summary>
    ''' NewData never assigns this column and there is no setter. Its value therefore comes from the
    ''' dataset column definition or from whatever was loaded into a wrapped row.
    ''' </summary>
    Public ReadOnly Property TransactionDetailID() As Integer
        Get
            Return _row.TransactionDetailID
        End Get
    End Property

    Public Property TransactionID() As Integer
        Get
            Return _row.TransactionID
        End Get
        Set(ByVal Value As Integer)
            _row.TransactionID = Value
        End Set
    End Property

    ''' <summary>
    ''' Qty1 through Qty100 are the counts HasBills tests, and the Cent properties below are the
    ''' ones HasCoins tests. Setters store any integer, including negative numbers, without
    ''' checking.
    ''' </summary>
    Public Property Qty1() As Integer
        Get
            Return _row.Qty1
        End Get
        Set(ByVal Value As Integer)
            _row.Qty1 = Value
        End Set
    End Property

    Public Property Qty2() As Integer
        Get
            Return _row.Qty2
        End Get
        Set(ByVal Value As Integer)
            _row.Qty2 = Value
        End Set
    End Property

    Public Property Qty5() As Integer
        Get
            Return _row.Qty5
        End Get
        Set(ByVal Value As Integer)
            _row.Qty5 = Value
        End Set
    End Property

    Public Property Qty10() As Integer
        Get
            Return _row.Qty10
        End Get
        Set(ByVal Value As Integer)
            _row.Qty10 = Value
        End Set
    End Property

    Public Property Qty20() As Integer
        Get
            Return _row.Qty20
        End Get
        Set(ByVal Value As Integer)
            _row.Qty20 = Value
        End Set
    End Property

    Public Property Qty50() As Integer
        Get
            Return _row.Qty50
        End Get
        Set(ByVal Value As Integer)
            _row.Qty50 = Value
        End Set
    End Property

    Public Property Qty100() As Integer
        Get
            Return _row.Qty100
        End Get
        Set(ByVal Value As Integer)
            _row.Qty100 = Value
        End Set
    End Property

    Public Property Qty1Cent() As Integer
        Get
            Return _row.Qty1Cent
        End Get
        Set(ByVal Value As Integer)
            _row.Qty1Cent = Value
        End Set
    End Property

    Public Property Qty5Cent() As Integer
        Get
            Return _row.Qty5Cent
        End Get
        Set(ByVal Value As Integer)
            _row.Qty5Cent = Value
        End Set
    End Property

    Public Property Qty10Cent() As Integer
        Get
            Return _row.Qty10Cent
        End Get
        Set(ByVal Value As Integer)
            _row.Qty10Cent = Value
        End Set
    End Property

    Public Property Qty25Cent() As Integer
        Get
            Return _row.Qty25Cent
        End Get
        Set(ByVal Value As Integer)
            _row.Qty25Cent = Value
        End Set
    End Property

    Public Property Qty50Cent() As Integer
        Get
            Return _row.Qty50Cent
        End Get
        Set(ByVal Value As Integer)
            _row.Qty50Cent = Value
        End Set
    End Property

    Public Property Qty100Cent() As Integer
        Get
            Return _row.Qty100Cent
        End Get
        Set(ByVal Value As Integer)
            _row.Qty100Cent = Value
        End Set
    End Property

    Public Property TaxAmount() As Integer
        Get
            Return _row.TaxAmount
        End Get
        Set(ByVal Value As Integer)
            _row.TaxAmount = Value
        End Set
    End Property

    Public Property TaxClrAmount() As Integer
        Get
            Return _row.TaxClrAmount
        End Get
        Set(ByVal Value As Integer)
            _row.TaxClrAmount = Value
        End Set
    End Property

    Public Property TaxCreditAmount() As Integer
        Get
            Return _row.TaxCreditAmount
        End Get
        Set(ByVal Value As Integer)
            _row.TaxCreditAmount = Value
        End Set
    End Property

    Public Property IsIndigent() As Boolean
        Get
            Return _row.IsIndigent
        End Get
        Set(ByVal Value As Boolean)
            _row.IsIndigent = Value
        End Set
    End Property

    Public Property CaseNumber() As String
        Get
            Return _row.CaseNumber
        End Get
        Set(ByVal Value As String)
            ' The column name is passed so that TruncateStringForDB can fit the value to that
            ' column. Most string setters in this class pass False as the fourth argument.
            _row.CaseNumber = TruncateStringForDB(_row, "CaseNumber", Value, False)
        End Set
    End Property

    Public Property Condition1() As Boolean
        Get
            Return _row.Condition1
        End Get
        Set(ByVal Value As Boolean)
            _row.Condition1 = Value
        End Set
    End Property

    Public Property Condition2() As Boolean
        Get
            Return _row.Condition2
        End Get
        Set(ByVal Value As Boolean)
            _row.Condition2 = Value
        End Set
    End Property

    Public Property Condition3() As Boolean
        Get
            Return _row.Condition3
        End Get
        Set(ByVal Value As Boolean)
            _row.Condition3 = Value
        End Set
    End Property

    Public Property CustomCondition() As String
        Get
            Return _row.CustomCondition
        End Get
        Set(ByVal Value As String)
            _row.CustomCondition = TruncateStringForDB(_row, "CustomCondition", Value, False)
        End Set
    End Property

    ''' <summary>
    ''' Exposed as CourtDateTime but backed by the CourtDate column. A row created by NewData holds
    ''' the 1/1/1800 sentinel here.
    ''' </summary>
    Public Property CourtDateTime() As DateTime
        Get
            Return _row.CourtDate
        End Get
        Set(ByVal Value As DateTime)
            _row.CourtDate = Value
        End Set
    End Property

    Public Property Courtroom() As String
        Get
            Return _row.Courtroom
        End Get
        Set(ByVal Value As String)
            _row.Courtroom = TruncateStringForDB(_row, "Courtroom", Value, False)
        End Set
    End Property

    Public Property CourtContactID() As Integer
        Get
            Return _row.CourtContactID
        End Get
        Set(ByVal Value As Integer)
            _row.CourtContactID = Value
        End Set
    End Property

    Public Property PayPeriodStartDate() As Date
        Get
            Return _row.PayPeriodStartDate
        End Get
        Set(ByVal Value As Date)
            _row.PayPeriodStartDate = Value
        End Set
    End Property

    Public Property PayPeriodEndDate() As Date
        Get
            Return _row.PayPeriodEndDate
        End Get
        Set(ByVal Value As Date)
            _row.PayPeriodEndDate = Value
        End Set
    End Property

    Public Property PayrollDaysPaid() As Integer
        Get
            Return _row.PayrollDaysPaid
        End Get
        Set(ByVal Value As Integer)
            _row.PayrollDaysPaid = Value
        End Set
    End Property

    Public Property PayrollHoursPaid() As Integer
        Get
            Return _row.PayrollHoursPaid
        End Get
        Set(ByVal Value As Integer)
            _row.PayrollHoursPaid = Value
        End Set
    End Property

    Public Property PayrollOTHoursPaid() As Integer
        Get
            Return _row.PayrollOTHoursPaid
        End Get
        Set(ByVal Value As Integer)
            _row.PayrollOTHoursPaid = Value
        End Set
    End Property

    Public Property PayrollBonusPaid() As Integer
        Get
            Return _row.PayrollBonusPaid
        End Get
        Set(ByVal Value As Integer)
            _row.PayrollBonusPaid = Value
        End Set
    End Property

    Public Property AddItemNumber() As String
        Get
            Return _row.AddItemNumber
        End Get
        Set(ByVal Value As String)
            _row.AddItemNumber = TruncateStringForDB(_row, "AddItemNumber", Value, False)
        End Set
    End Property

    ''' <summary>
    ''' Each status is stored in the row as its number, in declaration order from 0 (Unpaid) to 13
    ''' (None). Inserting or reordering members would change the meaning of rows already stored.
    ''' </summary>
    Public Enum BondStatuses
        Unpaid
        ReleasedToAgency
        PaidAtClerk
        PaidElsewhere
        Cancelled
        PaidAtFacility
        ConvertedToSignature
        BondsmanPay
        CancelledOnRelease
        Paid
        Refunded
        Forfeited
        Complete
        None
    End Enum

    Public Property BondStatus() As BondStatuses
        Get
            ' CType does not check the range, so a stored number outside 0 to 13 comes back as an
            ' undefined BondStatuses value rather than raising an error.
            Return CType(_row.BondStatus, BondStatuses)
        End Get
        Set(ByVal Value As BondStatuses)
            ' Any BondStatuses value is stored as its number without a check, including a number
            ' cast from outside the declared members.
            _row.BondStatus = Value
        End Set
    End Property

    Public Property WarrantNumber() As String
        Get
            Return _row.WarrantNumber
        End Get
        Set(ByVal Value As String)
            _row.WarrantNumber = TruncateStringForDB(_row, "WarrantNumber", Value, False)
        End Set
    End Property

    Public Property CitationNumber() As String
        Get
            Return _row.CitationNumber
        End Get
        Set(ByVal Value As String)
            _row.CitationNumber = TruncateStringForDB(_row, "CitationNumber", Value, False)
        End Set
    End Property

    Public Property ArrestNumber() As String
        Get
            Return _row.ArrestNumber
        End Get
        Set(ByVal Value As String)
            _row.ArrestNumber = TruncateStringForDB(_row, "ArrestNumber", Value, False)
        End Set
    End Property

    Public Property CauseNumber() As String
        Get
            Return _row.CauseNumber
        End Get
        Set(ByVal Value As String)
            _row.CauseNumber = TruncateStringForDB(_row, "CauseNumber", Value, False)
        End Set
    End Property

    Public Property DisburseTransactionID() As Integer
        Get
            Return _row.DisburseTransactionID
        End Get
        Set(ByVal Value As Integer)
            _row.DisburseTransactionID = Value
        End Set
    End Property

    Public Property AchFundingTransID() As Integer
        Get
            Return _row.AchFundingTransID
        End Get
        Set(ByVal Value As Integer)
            _row.AchFundingTransID = Value
        End Set
    End Property

    Public Property SettlementSendFundingID() As Integer
        Get
            Return _row.SettlementSendFundingID
        End Get
        Set(ByVal Value As Integer)
            _row.SettlementSendFundingID = Value
        End Set
    End Property

    Public Property SettlementPullFundingID() As Integer
        Get
            Return _row.SettlementPullFundingID
        End Get
        Set(ByVal Value As Integer)
            _row.SettlementPullFundingID = Value
        End Set
    End Property

    Public Property IgnoreBondRelease() As Boolean
        Get
            Return _row.IgnoreBondRelease
        End Get
        Set(ByVal Value As Boolean)
            _row.IgnoreBondRelease = Value
        End Set
    End Property

    Public Property DepositorName() As String
        Get
            Return _row.DepositorName
        End Get
        Set(ByVal Value As String)
            ' DepositorName and DepositorAddress call TruncateStringForDB without the fourth
            ' argument, so that parameter's default applies. The other string setters pass False
            ' explicitly.
            _row.DepositorName = TruncateStringForDB(_row, "DepositorName", Value)
        End Set
    End Property

    Public Property DepositorAddress() As String
        Get
            Return _row.DepositorAddress
        End Get
        Set(ByVal Value As String)
            _row.DepositorAddress = TruncateStringForDB(_row, "DepositorAddress", Value)
        End Set
    End Property

    Public Property CaseClosed() As Boolean
        Get
            Return _row.CaseClosed
        End Get
        Set(ByVal Value As Boolean)
            _row.CaseClosed = Value
        End Set
    End Property

    Public Property BondFeeAmount() As Integer
        Get
            Return _row.BondFeeAmount
        End Get
        Set(ByVal Value As Integer)
            _row.BondFeeAmount = Value
        End Set
    End Property

    Public Property BondFeeCollected() As Integer
        Get
            Return _row.BondFeeCollected
        End Get
        Set(ByVal Value As Integer)
            _row.BondFeeCollected = Value
        End Set
    End Property

    Public Property SecondBondFeeAmount() As Integer
        Get
            Return _row.SecondBondFeeAmount
        End Get
        Set(ByVal Value As Integer)
            _row.SecondBondFeeAmount = Value
        End Set
    End Property

    Public Property SecondBondFeeCollected() As Integer
        Get
            Return _row.SecondBondFeeCollected
        End Get
        Set(ByVal Value As Integer)
            _row.SecondBondFeeCollected = Value
        End Set
    End Property

    Public Property RemittanceTransID() As Integer
        Get
            Return _row.RemittanceTransID
        End Get
        Set(ByVal Value As Integer)
            _row.RemittanceTransID = Value
        End Set
    End Property

    ''' <summary>
    ''' The Business properties map to the shorter Bus column names. The name given to
    ''' TruncateStringForDB must be the column name, not the property name, or the wrong column
    ''' would be looked up.
    ''' </summary>
    Public Property BusinessAddress() As String
        Get
            Return _row.BusAddress
        End Get
        Set(ByVal Value As String)
            _row.BusAddress = TruncateStringForDB(_row, "BusAddress", Value, False)
        End Set
    End Property

    Public Property BusinessCity() As String
        Get
            Return _row.BusCity
        End Get
        Set(ByVal Value As String)
            _row.BusCity = TruncateStringForDB(_row, "BusCity", Value, False)
        End Set
    End Property

    Public Property BusinessState() As String
        Get
            Return _row.BusState
        End Get
        Set(ByVal Value As String)
            _row.BusState = TruncateStringForDB(_row, "BusState", Value, False)
        End Set
    End Property

    Public Property BusinessZipCode() As String
        Get
            Return _row.BusZipCode
        End Get
        Set(ByVal Value As String)
            _row.BusZipCode = TruncateStringForDB(_row, "BusZipCode", Value, False)
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return _row.VendorID
        End Get
        Set(ByVal Value As String)
            _row.VendorID = TruncateStringForDB(_row, "VendorID", Value, False)
        End Set
    End Property

    Public Property SocialSecurityNumber() As String
        Get
            Return _row.SocialSecurityNumber
        End Get
        Set(ByVal Value As String)
            _row.SocialSecurityNumber = TruncateStringForDB(_row, "SocialSecurityNumber", Value, False)
        End Set
    End Property

    Public Property StateID() As String
        Get
            Return _row.StateID
        End Get
        Set(ByVal Value As String)
            _row.StateID = TruncateStringForDB(_row, "StateID", Value, False)
        End Set
    End Property

    Public Property BankingFee() As Integer
        Get
            Return _row.BankingFee
        End Get
        Set(ByVal Value As Integer)
            _row.BankingFee = Value
        End Set
    End Property


    Public Property SecondBankingFee() As Integer
        Get
            Return _row.SecondBankingFee
        End Get
        Set(ByVal Value As Integer)
            _row.SecondBankingFee = Value
        End Set
    End Property

    Public Property HoldRemoveDate() As Date
        Get
            Return _row.HoldRemoveDate
        End Get
        Set(ByVal Value As Date)
            _row.HoldRemoveDate = Value
        End Set
    End Property

    Public Property TargetBankAccountID As Integer
        Get
            Return _row.TargetBankAccountID
        End Get
        Set(ByVal Value As Integer)
            _row.TargetBankAccountID = Value
        End Set
    End Property

    Public Property InstitutionName() As String
        Get
            Return _row.InstitutionName
        End Get
        Set(ByVal Value As String)
            _row.InstitutionName = TruncateStringForDB(_row, "InstitutionName", Value, False)
        End Set
    End Property

    Public Property IsExported() As Boolean
        Get
            Return _row.IsExported
        End Get
        Set(ByVal Value As Boolean)
            _row.IsExported = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as a Boolean even though NewData seeds the column with the number 0, which reads
    ''' back as False.
    ''' </summary>
    Public Property BondPercentDeposit() As Boolean
        Get
            Return _row.BondPercentDeposit
        End Get
        Set(ByVal Value As Boolean)
            _row.BondPercentDeposit = Value
        End Set
    End Property

    Public Property BondOffenseDate() As Date
        Get
            Return _row.BondOffenseDate
        End Get
        Set(ByVal Value As Date)
            _row.BondOffenseDate = Value
        End Set
    End Property

    Public Property SignatureGuid() As String
        Get
            Return _row.SignatureGuid
        End Get
        Set(ByVal Value As String)
            _row.SignatureGuid = TruncateStringForDB(_row, "SignatureGuid", Value, False)
        End Set
    End Property

    Public Property Printed() As Boolean
        Get
            Return _row.Printed
        End Get
        Set(ByVal Value As Boolean)
            _row.Printed = Value
        End Set
    End Property

    Public Property InitialCollectBalance() As Integer
        Get
            Return _row.InitialCollectBalance
        End Get
        Set(ByVal Value As Integer)
            _row.InitialCollectBalance = Value
        End Set
    End Property


    Public Property DebtNumber() As String
        Get
            Return _row.DebtNumber
        End Get
        Set(ByVal Value As String)
            _row.DebtNumber = TruncateStringForDB(_row, "DebtNumber", Value, False)
        End Set
    End Property

    Public Property RedirectEntityId() As Integer
        Get
            Return _row.RedirectEntityId
        End Get
        Set(ByVal Value As Integer)
            _row.RedirectEntityId = Value
        End Set
    End Property


    Public Property RefundedBondID() As Integer
        Get
            Return _row.RefundedBondID
        End Get
        Set(Value As Integer)
            _row.RefundedBondID = Value
        End Set
    End Property

    Public Property BondRefundAmount() As Integer
        Get
            Return _row.BondRefundAmount
        End Get
        Set(Value As Integer)
            _row.BondRefundAmount = Value
        End Set
    End Property

    Public Property RemoteLoadTransID() As String
        Get
            Return _row.RemoteLoadTransID
        End Get
        Set(Value As String)
            _row.RemoteLoadTransID = TruncateStringForDB(_row, "RemoteLoadTransID", Value, False)
        End Set
    End Property

    Public Property BookingID() As String
        Get
            Return _row.BookingID
        End Get
        Set(ByVal Value As String)
            _row.BookingID = TruncateStringForDB(_row, "BookingID", Value, False)
        End Set
    End Property

    Public Property PaymentPlanID() As Integer
        Get
            Return _row.PaymentPlanID
        End Get
        Set(ByVal Value As Integer)
            _row.PaymentPlanID = Value
        End Set
    End Property

    ''' <summary>
    ''' Along with ExportBatchDate and CheckPrintedDateTime, this date starts at the 1/1/1900
    ''' sentinel from NewData and accepts any value without checking.
    ''' </summary>
    Public Property ScheduledPaymentDate() As DateTime
        Get
            Return _row.ScheduledPaymentDate
        End Get
        Set(ByVal Value As DateTime)
            _row.ScheduledPaymentDate = Value
        End Set
    End Property

    Public Property IsConfirmed() As Boolean
        Get
            Return _row.IsConfirmed
        End Get
        Set(ByVal Value As Boolean)
            _row.IsConfirmed = Value
        End Set
    End Property

    Public Property ExportBatchDate() As Date
        Get
            Return _row.ExportBatchDate
        End Get
        Set(ByVal Value As Date)
            _row.ExportBatchDate = Value
        End Set
    End Property

    Public Property IsCollect() As Boolean
        Get
            Return _row.IsCollect
        End Get
        Set(value As Boolean)
            _row.IsCollect = value
        End Set
    End Property

    Public Property IsVending() As Boolean
        Get
            Return _row.IsVending
        End Get
        Set(value As Boolean)
            _row.IsVending = value
        End Set
    End Property

    Public Property RemoteEntityID() As Integer
        Get
            Return _row.RemoteEntityID
        End Get
        Set(value As Integer)
            _row.RemoteEntityID = value
        End Set
    End Property

    Public Property PostingID() As Integer
        Get
            Return _row.PostingID
        End Get
        Set(value As Integer)
            _row.PostingID = value
        End Set
    End Property

    Public Property DepositorPhone As String
        Get
            Return _row.DepositorPhone
        End Get
        Set(value As String)
            _row.DepositorPhone = TruncateStringForDB(_row, "DepositorPhone", value, False)
        End Set
    End Property

    Public Property DepositorZip As String
        Get
            Return _row.DepositorZip
        End Get
        Set(value As String)
            _row.DepositorZip = TruncateStringForDB(_row, "DepositorZip", value, False)
        End Set
    End Property

    Public Property GrossAmount As Integer
        Get
            Return _row.GrossAmount
        End Get
        Set(value As Integer)
            _row.GrossAmount = value
        End Set
    End Property

    ''' <summary>
    ''' The enum is backed by Byte, with Unspecified as 0, WorkReleasePayment as 1 and
    ''' PhoneACHFeesOnly as 2. A new row's SubType of 0 reads as Unspecified.
    ''' </summary>
    Public Enum SubTypeEnum As Byte
        Unspecified
        WorkReleasePayment
        PhoneACHFeesOnly
    End Enum

    Public Property SubType As SubTypeEnum
        Get
            ' The stored number is converted implicitly, with no range check. A stored 3, for
            ' example, comes back as an undeclared SubTypeEnum value.
            Return _row.SubType
        End Get
        Set(value As SubTypeEnum)
            _row.SubType = value
        End Set
    End Property

    ''' <summary>
    ''' A row created by NewData returns the date converted from the "1900/01/01" string written
    ''' there.
    ''' </summary>
    Public Property DepositorDOB As Date
        Get
            Return _row.DepositorDOB
        End Get
        Set(value As Date)
            _row.DepositorDOB = value
        End Set
    End Property

    Public Property CheckPrintedDateTime As Date
        Get
            Return _row.CheckPrintedDateTime
        End Get
        Set(value As Date)
            _row.CheckPrintedDateTime = value
        End Set
    End Property

    Public Property ForfeitureID As Integer
        Get
            ' This is the only getter that checks for a null column. A wrapped row with no
            ' forfeiture reads as 0, matching the default NewData writes, instead of reading the
            ' null through the typed accessor.
            If _row.IsForfeitureIDNull Then Return 0
            Return _row.ForfeitureID
        End Get
        Set(value As Integer)
            _row.ForfeitureID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the parent transaction once it is loaded. It stays Nothing until the Transaction
    ''' property is first read.
    ''' </summary>
    Private _Transaction As Transaction
    Public ReadOnly Property Transaction As Transaction
        Get
            ' The lookup runs only on the first read. After that the cached object is returned
            ' even if TransactionID is changed later, so a changed ID does not reload it.
            If _Transaction Is Nothing Then
                Dim tl As New TransactionList
                ' Searches by the row's current TransactionID and takes the first entry of the
                ' result. A new detail still holding the default 0 searches for ID 0.
                tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _row.TransactionID)
                _Transaction = tl(0)
            End If

            Return _Transaction
        End Get
    End Property

    ''' <summary>
    ''' The only rule this class adds to saving is the one below. For example, a detail made by the
    ''' default constructor holds TransactionID 0 and throws, while one given TransactionID 42
    ''' passes.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.TransactionID < 1 Then
            Throw New ArgumentException("TransactionID must be specified.")
        End If
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        ' Rows go to the base class's save routine together with the TransactionDetails data
        ' adapter from the global database settings, so the database commands come from that
        ' adapter.
        Me.DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.TransactionDetails.DataAdapter, rows)
    End Sub

    'Has at least one coin
    Public Function HasCoins() As Boolean
        ' OrElse stops at the first positive count, and zero or negative counts are treated as no
        ' coins. For example, Qty25Cent = 3 with every other cent count at 0 returns True.
        Return Qty1Cent > 0 OrElse Qty5Cent > 0 OrElse Qty10Cent > 0 OrElse Qty25Cent > 0 OrElse Qty50Cent > 0 OrElse Qty100Cent > 0
    End Function

    'Has at least one bill
    Public Function HasBills() As Boolean
        ' Only Qty1 through Qty100 are tested. With Qty20 = 1 and every other count at 0, HasBills
        ' returns True while HasCoins stays False.
        Return Qty1 > 0 OrElse Qty2 > 0 OrElse Qty5 > 0 OrElse Qty10 > 0 OrElse Qty20 > 0 OrElse Qty50 > 0 OrElse Qty100 > 0
    End Function


End Class
