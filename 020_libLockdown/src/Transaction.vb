' Wraps one typed Transactions data row, exposing its columns as properties and deriving signed
' amounts and display text from them. Constructors either attach to an existing row or build a new
' one through NewData, which fills every column with defaults from the global settings before
' adding the row to the dataset's table. The entity properties query the database on first read
' and then cache the result. AdjustAmount and DisplayAdjustQty turn the stored amount and quantity
' into signed values according to the transaction type, and the Display properties format those
' for the screen. Setters write straight into the row, except that WriteAmount also copies into
' ClrAmount while the row is new.
Imports System.Data.SqlClient

Imports log4net

Partial Public Class Transaction
	Inherits TableBase

	''' <summary>
	''' Shared, so every Transaction in the process sees and changes the same single value.
	''' </summary>
	Public Shared _RepostInventoryInProgress As Boolean = False
	Public Shared _ReleaseInProgress As Boolean = False

	Private _NoDebtNumber As Boolean = False

	Public Event TransactionFixed As TransactionFixedEventHandler
	Public Event PrintTransaction As PrintTransactionEventHandler
	Public Event RequestPermissionFromUser As RequestPermissionFromUserEventHandler
	Public Event RequestGCNumberFromUser As RequestGCNumberFromUserEventHandler

#Region "Column and Constraints"

	''' <summary>
	''' Every column property reads and writes this row; each constructor also assigns it to the
	''' base class's _Baserow so both fields point at the same row.
	''' </summary>
	Protected _row As clDatabase.dsTransactions.TransactionsRow
    ''' <summary>
    ''' Cached by the PrimaryEntity property after its first database lookup.
    ''' </summary>
    Private _PrimaryEntity As FinancialEntity
    Private _SecondaryEntity As FinancialEntity
    ''' <summary>
    ''' Set only by the constructor that takes a TransactionDetail; after the other constructors it
    ''' stays Nothing, so Detail returns Nothing.
    ''' </summary>
    Private _Detail As TransactionDetail

#End Region

#Region "Constructors"

	''' <summary>
	''' Creates a private dataset just to host the new row, so the row is not shared with any
	''' caller's dataset.
	''' </summary>
	Public Sub New()
        Dim ds As New clDatabase.dsTransactions
		NewData(ds)
	End Sub

	''' <summary>
	''' Attaches to an existing row as is; unlike NewData, it sets no defaults.
	''' </summary>
	Public Sub New(ByRef row As clDatabase.dsTransactions.TransactionsRow)
		_row = row
		_Baserow = _row
	End Sub

	Public Sub New(row As clDatabase.dsTransactions.TransactionsRow, Detail As TransactionDetail)
		_row = row
		_Baserow = _row

		If Detail IsNot Nothing Then
			_Detail = Detail
		Else
			' With no detail supplied, a new one is created and linked by the TransactionID
			' already held in the row.
			_Detail = New TransactionDetail
			_Detail.TransactionID = Me.TransactionID
		End If

	End Sub

	''' <summary>
	''' Adds the new row to the caller's dataset, so several transactions can be staged in one
	''' Transactions table.
	''' </summary>
	Public Sub New(ByRef ds As clDatabase.dsTransactions)
		NewData(ds)
	End Sub

#End Region


#Region "Funtions"


	''' <summary>
	''' Fills every column before AddTransactionsRow, so the row enters the table with no column
	''' left unset.
	''' </summary>
	Private Sub NewData(ByRef ds As clDatabase.dsTransactions)
		_row = ds.Transactions.NewTransactionsRow
		_Baserow = _row

		' Read once, so DateWritten, DateCleared, DateVoided, DatePosted and DateReclaimed all get
		' the same instant. This local shadows Now inside this method, which is why TagDate uses
		' DateAndTime.Now and may differ by a few ticks.
		Dim Now As Date = DateNow()

		_row.UserID = GlobalSettings.CurrentUser.UserID
		' A user ID below 1, for example 0 when no one is logged in, is stored as 1.
		If _row.UserID < 1 Then _row.UserID = 1
		_row.StationID = GlobalSettings.Station.StationID
		' The "N" format gives 32 hex digits with no hyphens.
		_row.GUIDReference = Guid.NewGuid.ToString("N")
		_row.ParentTransactionID = 0
		_row.ReissueNumber = 0
        ' When no cash drawer is set, both the drawer and the bank account default to ID 1.
        If GlobalSettings.CashDrawer IsNot Nothing Then
            _row.CashDrawerID = GlobalSettings.CashDrawer.CashDrawerID
            _row.BankAccountID = GlobalSettings.CashDrawer.BankAccountID
        Else
            _row.CashDrawerID = 1
            _row.BankAccountID = 1
        End If
        _row.TransactionType = 0
		_row.WriteAmount = 0
		_row.ClrAmount = 0
		_row.DateWritten = Now
		_row.DateCleared = Now
		_row.IsCleared = False
		_row.IsVoided = False
		_row.DateVoided = Now
		_row.CommentOrig = ""
		_row.AddNumber = 0
		_row.DatePosted = Now
        _row.CheckNumber = 0
        _row.CheckPayableTo = ""
		_row.MoneyCountID = 0
		_row.IsReclaimed = False
		_row.DateReclaimed = Now
		_row.IsActive = True
		_row.DaysActive = 0
		_row.PrimaryEntityID = 0
		_row.SecEntityID = 0
		_row.ThirdEntityID = 0
		_row.AddType = 0
		_row.OrigTransactionID = 0
		_row.CollectPercent = 100
		_row.CollectPriority = 1
		_row.InvoiceID = 0
		_row.DepositID = 0
		_row.ReconcileID = 0
        _row.IsPosted = False
		_row.DBAccountID = 0
		_row.CRAccountID = 0
		_row.AutoTransactionID = 0
		_row.CreditOrigTransID = 0
		_row.ProductID = Nothing
		_row.Qty = Nothing
        _row.PaymentID = Nothing
        _row.Tag = 0
        _row.TagDate = DateAndTime.Now
        _row.TagUser = 0
        _row.InventoryDetailID = Nothing
        _row.InventoryID = Nothing
        _row.JobAssignmentID = Nothing
        _row.IsBankCleared = False
        _row.CollectionAmountThreshold = 0
        _row.SweepAmountChanged = False

		' The row is added to the table here, but nothing is written to the database.
		ds.Transactions.AddTransactionsRow(_row)

    End Sub

    ''' <summary>
    ''' On first read, loads the entity whose ID matches PrimaryEntityID and keeps the first match.
    ''' Later reads return the cached object, so changing PrimaryEntityID afterwards does not reload
    ''' it.
    ''' </summary>
    Public ReadOnly Property PrimaryEntity() As FinancialEntity
        Get
            If _PrimaryEntity Is Nothing Then
                Dim EList As New FinancialEntityList
                EList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
                _PrimaryEntity = EList.Item(0)
            End If
            Return _PrimaryEntity
        End Get
    End Property

    ''' <summary>
    ''' Same lazy load and cache as PrimaryEntity, keyed on SecEntityID.
    ''' </summary>
    Public ReadOnly Property SecondaryEntity() As FinancialEntity
        Get
            If _SecondaryEntity Is Nothing Then
                Dim EList As New FinancialEntityList
                EList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
                _SecondaryEntity = EList.Item(0)
            End If
            Return _SecondaryEntity
        End Get
    End Property

    Public ReadOnly Property Detail() As TransactionDetail
        Get
            Return _Detail
        End Get
    End Property

    ''' <summary>
    ''' Maps AddType to a label. Values 32 and 55 are matched as raw numbers. The CreditCard case
    ''' has an empty body, so it falls through to "XFER", as does any value not listed.
    ''' </summary>
    Public ReadOnly Property DisplayAddType() As String
        Get
            Select Case AddType
                Case AddTypeEnum.Cash
                    Return "Cash"
                Case AddTypeEnum.Check, AddTypeEnum.SettlementCheck
                    Return "Check"
                Case AddTypeEnum.Import
                    Return "Import"
                Case AddTypeEnum.MoneyOrder
                    Return "Money Order"
                Case AddTypeEnum.Payroll
                    Return "Credit Card"
                Case AddTypeEnum.ACH
                    Return "UnclaimedXFER"
                Case 32
                    Return "ComCash Deposit"
                Case 55
                    Return "External Deposit"
                Case AddTypeEnum.CreditCard
            End Select
            Return "XFER"
        End Get
    End Property

#End Region

#Region "Columns"

    Public Property CashDrawerID() As Long
        Get
            Return _row.CashDrawerID
        End Get
        Set(ByVal Value As Long)
            _row.CashDrawerID = Value
        End Set
    End Property

    Public ReadOnly Property TransactionID() As Long
        Get
            Return _row.TransactionID
        End Get
    End Property

    Public Property UserID() As Long
        Get
            Return _row.UserID
        End Get
        Set(ByVal Value As Long)
            _row.UserID = Value
        End Set
    End Property

    Public Property StationID() As Long
        Get
            Return _row.StationID
        End Get
        Set(ByVal Value As Long)
            _row.StationID = Value
        End Set
    End Property

    Public Property GUIDReference() As String
        Get
            Return _row.GUIDReference
        End Get
        Set(ByVal Value As String)
            _row.GUIDReference = TruncateStringForDB(_row, "GUIDReference", Value, False)
        End Set
    End Property

    Public Property ParentTransactionID() As Long
        Get
            Return _row.ParentTransactionID
        End Get
        Set(ByVal Value As Long)
            _row.ParentTransactionID = Value
        End Set
    End Property

    Public Property OrigTransactionID() As Long
        Get
            Return _row.OrigTransactionID
        End Get
        Set(ByVal Value As Long)
            _row.OrigTransactionID = Value
        End Set
    End Property

    Public Property ProductID() As Integer
        Get
            Return _row.ProductID
        End Get
        Set(Value As Integer)
            _row.ProductID = Value
        End Set
    End Property

    Public Property InventoryDetailID() As Integer
        Get
            Return _row.InventoryDetailID
        End Get
        Set(Value As Integer)
            ' Zero is accepted; only negative values throw.
            If Value >= 0 Then
                _row.InventoryDetailID = Value
            Else
                Throw New ArgumentException("InventoryDetailID cannot be negative.")
            End If
        End Set
    End Property

	Public Property PaymentID() As Integer
		Get
			Return _row.PaymentID
		End Get
		Set(value As Integer)
			' Rejects negative values before the row is touched, so a failed set leaves the old
			' PaymentID in place.
			If value < 0 Then Throw New ArgumentException("PaymentID cannot be negative.")
			_row.PaymentID = value
		End Set
	End Property

	Public Property Qty() As Integer
		Get
			Return _row.Qty
		End Get
		Set(Value As Integer)
			_row.Qty = Value
		End Set
	End Property

    Public Property ReissueNumber() As Long
        Get
            Return _row.ReissueNumber
        End Get
        Set(ByVal Value As Long)
            _row.ReissueNumber = Value
        End Set
    End Property

    Public Property Type() As TransactionType
        Get
            Return _row.TransactionType
        End Get
        Set(ByVal Value As TransactionType)
            _row.TransactionType = Value
        End Set
    End Property

    Public Property WriteAmount() As Long
        Get
            Return _row.WriteAmount
        End Get
        Set(ByVal Value As Long)
            _row.WriteAmount = Value
            ' Only while IsNew is true, ClrAmount follows WriteAmount. For example, setting 500 on
            ' a new transaction leaves UnclearedAmount at 0. Once the row is no longer new,
            ' ClrAmount keeps its own value.
            If IsNew Then _row.ClrAmount = Value
        End Set
    End Property

    Public Property InventoryID() As Integer
        Get
            Return _row.InventoryID
        End Get
        Set(Value As Integer)
            _row.InventoryID = Value
        End Set
    End Property

    Public Property JobAssignmentID() As Integer
        Get
            Return _row.JobAssignmentID
        End Get
        Set(Value As Integer)
            _row.JobAssignmentID = Value
        End Set
    End Property

    Public ReadOnly Property DisplayWriteAmount() As String
        Get
            Return MoneyFormat(WriteAmount)
        End Get
    End Property

    Public ReadOnly Property DisplayDatePostedShort() As String
        Get
            ' Month and day only, unpadded and with no year, so March 5 shows as "3/5".
            Return DatePosted.Month.ToString & "/" & DatePosted.Day.ToString
        End Get
    End Property

    Public ReadOnly Property DisplayAdjustAmount() As String
        Get
            Return MoneyFormat(AdjustAmount)
        End Get
    End Property

    ''' <summary>
    ''' Negates Qty for the listed inventory and purchase-order types. For example, an
    ''' InventorySaleItem with Qty 4 gives "-4", and other types give "4". This type list is not
    ''' identical to the one in AdjustAmount: CustomerInvoice and InventoryBackorder appear here,
    ''' and CustomerInvoiceVoid and InventoryBackorderItemVoid appear there. Keep the two lists
    ''' apart when editing.
    ''' </summary>
    Public ReadOnly Property DisplayAdjustQty() As String
        Get
            Dim Mult As Integer = 1

            'This will return -1 (NEGATIVE) for all "Minus Items" transactions.

            Select Case _row.TransactionType
                Case TransactionType.CustomerInvoice, TransactionType.InventorySaleItem,
                TransactionType.InventoryAdjustVoid, TransactionType.InventoryAdjustItemVoid,
                    TransactionType.PurchaseOrderVoid, TransactionType.PurchaseOrderItemVoid,
                    TransactionType.POReceiptVoid, TransactionType.POReceiptItemVoid,
                    TransactionType.InventoryCredit, TransactionType.InventoryReceiptItemVoid,
                    TransactionType.PurchaseOrderCancel, TransactionType.PurchaseOrderCancelItem,
                TransactionType.InventoryBackorder, TransactionType.InventoryBackorderVoid,
                TransactionType.InventoryBackorderFill, TransactionType.InventoryBackorderFillItem,
                TransactionType.InventoryAdjustKitItemVoid, TransactionType.InventoryBackorderFillBuildKitItem
                    Mult = -1
            End Select

            Return Mult * Qty
        End Get
    End Property

    Public ReadOnly Property DisplayAdjustAmount(Entity As FinancialEntity) As String
        Get
            Return MoneyFormat(AdjustAmount(Entity))
        End Get
    End Property

    ''' <summary>
    ''' Gives the sign without regard to any entity, so Bill, BillPayment and Transfer are always
    ''' negative here. For example, a Check with WriteAmount 2500 gives -2500, and a type not listed
    ''' gives +2500.
    ''' </summary>
    Public ReadOnly Property AdjustAmount() As Long
        Get
            Dim Mult As Integer = 1

            'This will return -1 (NEGATIVE) for all "Minus Items" transactions.

            Select Case _row.TransactionType

                Case TransactionType.AddVoid, TransactionType.Check,
                   TransactionType.CheckReissue, TransactionType.Bill, TransactionType.BillPayment,
                   TransactionType.Transfer, TransactionType.BankInterestVoid,
                   TransactionType.BankServiceCharge, TransactionType.BankMiscCreditVoid,
                   TransactionType.BankMiscDebit, TransactionType.MoneyCountError,
                   TransactionType.PettyCashCountError, TransactionType.CloseEntity,
                   TransactionType.ResidentReleaseVoid,
                   TransactionType.CashDisbursement,
                   TransactionType.PettyCashReceiptVoid, TransactionType.SavingsXFER, TransactionType.SavingsReleaseXFERVoid,
                   TransactionType.HeldFundsXFER, TransactionType.HeldFundsReleaseVoid,
                   TransactionType.CustomerInvoiceVoid, TransactionType.InventorySaleItem,
                   TransactionType.InventoryAdjustVoid, TransactionType.InventoryAdjustItemVoid,
                    TransactionType.PurchaseOrderVoid, TransactionType.PurchaseOrderItemVoid,
                    TransactionType.POReceiptVoid, TransactionType.POReceiptItemVoid,
                    TransactionType.InventoryCredit, TransactionType.InventoryReceiptItemVoid,
                    TransactionType.PurchaseOrderCancel, TransactionType.PurchaseOrderCancelItem,
                    TransactionType.InventoryBackorderVoid, TransactionType.InventoryBackorderItemVoid,
                    TransactionType.InventoryBackorderFill, TransactionType.InventoryBackorderFillItem,
                    TransactionType.InventoryAdjustKitItemVoid, TransactionType.InventoryBackorderFillBuildKitItem,
                    TransactionType.ACH, TransactionType.ACHDepositVoid
                    Mult = -1

            End Select

            Return Mult * WriteAmount
        End Get
    End Property

    ''' <summary>
    ''' Gives the sign as seen by the given entity, in three groups. In the first group the result
    ''' is always negative. In the second group it is negative only when the entity is the primary
    ''' one. In the third group it is negative only when the entity is not the primary one. Entity
    ''' is read only in the second and third groups, so passing Nothing fails only there.
    ''' </summary>
    Public ReadOnly Property AdjustAmount(Entity As FinancialEntity) As Long
        Get
            Dim Mult As Integer = 1

            'This will return -1 (NEGATIVE) for all "Minus Items" transactions.

            Select Case _row.TransactionType

                Case TransactionType.AddVoid, TransactionType.Check,
                   TransactionType.CheckReissue, TransactionType.BankInterestVoid,
                   TransactionType.BankServiceCharge, TransactionType.BankMiscCreditVoid,
                   TransactionType.BankMiscDebit, TransactionType.MoneyCountError,
                   TransactionType.PettyCashCountError, TransactionType.CloseEntity,
                   TransactionType.CashDisbursement,
                   TransactionType.SavingsXFER, TransactionType.SavingsReleaseXFERVoid,
                   TransactionType.HeldFundsXFER, TransactionType.HeldFundsReleaseVoid,
                   TransactionType.CustomerInvoiceVoid, TransactionType.InventorySaleItem,
                   TransactionType.InventoryAdjustVoid, TransactionType.InventoryAdjustItemVoid,
                    TransactionType.PurchaseOrderVoid, TransactionType.PurchaseOrderItemVoid,
                    TransactionType.POReceiptVoid, TransactionType.POReceiptItemVoid,
                    TransactionType.InventoryCredit, TransactionType.InventoryReceiptItemVoid,
                    TransactionType.PurchaseOrderCancel, TransactionType.PurchaseOrderCancelItem,
                    TransactionType.InventoryBackorderVoid, TransactionType.InventoryBackorderItemVoid,
                    TransactionType.InventoryBackorderFill, TransactionType.InventoryBackorderFillItem,
                    TransactionType.InventoryAdjustKitItemVoid, TransactionType.InventoryBackorderFillBuildKitItem,
                    TransactionType.ACH, TransactionType.ACHDepositVoid
                    Mult = -1

                ' For example, a Transfer of 1000 gives -1000 to the primary entity and +1000 to
                ' any other entity. A ComboTransaction is negated for the primary entity only when
                ' ComboType is ResidentSettlementSweep, and is positive otherwise.
                Case TransactionType.Bill, TransactionType.BillPayment,
                     TransactionType.Transfer, TransactionType.ComboTransaction, TransactionType.ResidentDebtWriteoffVoid, TransactionType.AutoTransactionWaiver
                    If _row.PrimaryEntityID = Entity.EntityID Then
                        'ALL the things where the primary entity is being CREDITED
                        If Type <> TransactionType.ComboTransaction _
                        OrElse (Type = TransactionType.ComboTransaction AndAlso ComboType = ComboTypeEnum.ResidentSettlementSweep) _
                        Then Mult = -1
                    End If

                ' ComboTransaction is not in this case list, so the inner test always passes here.
                ' A TransferVoid of 1000 gives +1000 to the primary entity and -1000 to any other.
                Case TransactionType.BillVoid, TransactionType.BillPaymentVoid,
                     TransactionType.TransferVoid, TransactionType.ResidentDebtWriteoff, TransactionType.AutoTransactionWaiverVoid
                    If _row.PrimaryEntityID <> Entity.EntityID Then
                        'ALL the things where the primary entity is being DEBITED
                        If Type <> TransactionType.ComboTransaction _
                        OrElse (Type = TransactionType.ComboTransaction AndAlso ComboType = ComboTypeEnum.ResidentSettlementReceipt) _
                        Then Mult = -1
                    End If

            End Select

            Return Mult * WriteAmount
        End Get
    End Property

    Public Property ClrAmount() As Long
        Get
            Return _row.ClrAmount
        End Get
        Set(ByVal Value As Long)
            _row.ClrAmount = Value
        End Set
    End Property

    Public ReadOnly Property DisplayClrAmount() As String
        Get
            Return MoneyFormat(ClrAmount)
        End Get
    End Property

    ''' <summary>
    ''' For example, WriteAmount 1000 and ClrAmount 400 give 600. The Long difference is narrowed to
    ''' Integer, so a result outside the Integer range throws OverflowException under VB's default
    ''' checked arithmetic.
    ''' </summary>
    Public ReadOnly Property UnclearedAmount() As Integer
        Get
            Return WriteAmount - ClrAmount
        End Get
    End Property

    Public Property DateWritten() As Date
        Get
            Return _row.DateWritten
        End Get
        Set(ByVal Value As Date)
            _row.DateWritten = Value
        End Set
    End Property

    Public Property DateCleared() As Date
        Get
            Return _row.DateCleared
        End Get
        Set(ByVal Value As Date)
            _row.DateCleared = Value
        End Set
    End Property

    Public Property IsCleared() As Boolean
        Get
            Return _row.IsCleared
        End Get
        Set(ByVal Value As Boolean)
            _row.IsCleared = Value
        End Set
    End Property

    Public Property IsBankCleared() As Boolean
        Get
            Return _row.IsBankCleared
        End Get
        Set(ByVal Value As Boolean)
            _row.IsBankCleared = Value
        End Set
    End Property

    Public Property IsPosted() As Boolean
        Get
            Return _row.IsPosted
        End Get
        Set(ByVal Value As Boolean)
            _row.IsPosted = Value
        End Set
    End Property

    Public Property IsVoided() As Boolean
        Get
            Return _row.IsVoided
        End Get
        Set(ByVal Value As Boolean)
            _row.IsVoided = Value
        End Set
    End Property

    Public Property DateVoided() As Date
        Get
            Return _row.DateVoided
        End Get
        Set(ByVal Value As Date)
            _row.DateVoided = Value
        End Set
    End Property

    Public Property CommentOrig() As String
        Get
            ' Trimmed on read only; the row keeps whatever spacing was stored.
            Return _row.CommentOrig.Trim
        End Get
        Set(ByVal Value As String)
            _row.CommentOrig = TruncateStringForDB(_row, "CommentOrig", Value, False)
        End Set
    End Property

#End Region

End Class
