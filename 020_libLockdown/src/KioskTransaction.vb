' Wraps one kiosk-transaction row, using the same constructor sequence as the other table classes:
' NewPrep, then the row is adopted or created with defaults, then NewPost. Most properties read
' and write the row directly, and string setters go through TruncateStringForDB. Two shared batch
' routines work on lists of these transactions. ProcessKioskTransactions posts each complete,
' unposted cash or card deposit as a cash receipt on the resident's account, inside its own
' database transaction. ExportKioskTransactions sends each exportable transaction through
' SELROLORKioskTransactionIO and saves the outcome on the row.
Imports clDatabase

Public Class KioskTransaction
    Inherits TableBase

    ''' <summary>
    ''' The typed row that every property works on; it is also stored in the base class's _Baserow,
    ''' so the base class saves this same row.
    ''' </summary>
    Protected _row As dsKioskTransactions.KioskTransactionsRow

#Region "Constructors"
    ''' <summary>
    ''' Creates a fresh dataset holding only this new row.
    ''' </summary>
    Public Sub New()
        NewPrep()
        NewData(New dsKioskTransactions)
        NewPost()
    End Sub

    ''' <summary>
    ''' Adopts an existing row without changing any of its values.
    ''' </summary>
    Public Sub New(ByRef row As dsKioskTransactions.KioskTransactionsRow)
        NewPrep()
        _row = row
        MyBase._Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new defaulted row to the caller's dataset.
    ''' </summary>
    Public Sub New(ByRef ds As dsKioskTransactions)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' A new transaction starts as a cash deposit that is neither posted nor complete, with zero
    ''' amounts and note counts. Columns not set here, such as GUID, the address fields, IsExported,
    ''' LastExportError, OtherFee and PhoneProviderID, keep the dataset's default.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsKioskTransactions)
        _row = ds.KioskTransactions.NewKioskTransactionsRow
        MyBase._Baserow = _row
        _row.ReceiptNumber = ""
        _row.TransactionType = TransactionType.CashDeposit
        _row.Amount = 0
        _row.FeeAmount = 0
        _row.QtyCredit = 0
        _row.Qty1 = 0
        _row.Qty5 = 0
        _row.Qty10 = 0
        _row.Qty20 = 0
        _row.Qty50 = 0
        _row.Qty100 = 0
        _row.DatePosted = Now
        _row.Comment = ""
        _row.Depositor = ""
        ' The card number and expiration are held as byte arrays and start as empty arrays rather
        ' than null.
        _row.CCNumber = New Byte() {}
        _row.CCAuthorization = ""
        _row.CCLocation = ""
        _row.CCTransactionID = ""
        _row.CCExpiration = New Byte() {}
        _row.EntityID = 0
        _row.GiftCardNumber = ""
        _row.ATMCode = ""
        _row.IsPosted = False
        _row.IsComplete = False
        ds.KioskTransactions.AddKioskTransactionsRow(_row)
    End Sub
#End Region

#Region "Properties"
    Public Property Address() As String
        Get
            Return _row.Address
        End Get
        Set(ByVal Value As String)
            _row.Address = TruncateStringForDB(_row, "Address", Value)
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return _row.Address2
        End Get
        Set(ByVal Value As String)
            _row.Address2 = TruncateStringForDB(_row, "Address2", Value)
        End Set
    End Property

    Public Property Amount() As Integer
        Get
            Return _row.Amount
        End Get
        Set(ByVal Value As Integer)
            _row.Amount = Value
        End Set
    End Property

    Public Property CCAuthorization() As String
        Get
            Return _row.CCAuthorization
        End Get
        Set(ByVal Value As String)
            _row.CCAuthorization = TruncateStringForDB(_row, "CCAuthorization", Value)
        End Set
    End Property

    Public Property CCExpiration() As Byte()
        Get
            Return _row.CCExpiration
        End Get
        Set(ByVal Value As Byte())
            _row.CCExpiration = Value
        End Set
    End Property

    Public Property CCLocation() As String
        Get
            Return _row.CCLocation
        End Get
        Set(ByVal Value As String)
            _row.CCLocation = TruncateStringForDB(_row, "CCLocation", Value)
        End Set
    End Property

    Public Property CCNumber() As Byte()
        Get
            Return _row.CCNumber
        End Get
        Set(ByVal Value As Byte())
            _row.CCNumber = Value
        End Set
    End Property

    Public Property CCTransactionID() As String
        Get
            Return _row.CCTransactionID
        End Get
        Set(ByVal Value As String)
            _row.CCTransactionID = TruncateStringForDB(_row, "CCTransactionID", Value)
        End Set
    End Property

    Public Property City() As String
        Get
            Return _row.City
        End Get
        Set(ByVal Value As String)
            _row.City = TruncateStringForDB(_row, "City", Value)
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(ByVal Value As String)
            _row.Comment = TruncateStringForDB(_row, "Comment", Value)
        End Set
    End Property

    Public Property DLNumber() As String
        Get
            ' A null driver's licence number reads as an empty string.
            Return If(IsDBNull(_row("DLNumber")), "", _row.DLNumber)
        End Get
        Set(ByVal Value As String)
            _row.DLNumber = TruncateStringForDB(_row, "DLNumber", Value)
        End Set
    End Property

    Public Property DatePosted() As Date
        Get
            Return _row.DatePosted
        End Get
        Set(ByVal Value As Date)
            _row.DatePosted = Value
        End Set
    End Property

    Public Property Depositor() As String
        Get
            Return _row.Depositor
        End Get
        Set(ByVal Value As String)
            _row.Depositor = TruncateStringForDB(_row, "Depositor", Value)
        End Set
    End Property

    Public Property DepositorDOB() As Date
        Get
            ' A null date of birth reads as Date.MinValue, so callers must test for that value
            ' rather than for null.
            Return If(IsDBNull(_row("DepositorDOB")), Date.MinValue, _row.DepositorDOB)
        End Get
        Set(ByVal Value As Date)
            _row.DepositorDOB = Value
        End Set
    End Property

    Public Property DepositorFirstName() As String
        Get
            Return _row.DepositorFirstName
        End Get
        Set(ByVal Value As String)
            _row.DepositorFirstName = TruncateStringForDB(_row, "DepositorFirstName", Value)
        End Set
    End Property

    Public Property DepositorLastName() As String
        Get
            Return _row.DepositorLastName
        End Get
        Set(ByVal Value As String)
            _row.DepositorLastName = TruncateStringForDB(_row, "DepositorLastName", Value)
        End Set
    End Property

    Public Property DepositorPhone() As String
        Get
            Return _row.DepositorPhone
        End Get
        Set(ByVal Value As String)
            _row.DepositorPhone = TruncateStringForDB(_row, "DepositorPhone", Value)
        End Set
    End Property

    Public Property EntityID() As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As Integer)
            _row.EntityID = Value
        End Set
    End Property

    Public Property FeeAmount() As Integer
        Get
            Return _row.FeeAmount
        End Get
        Set(ByVal Value As Integer)
            _row.FeeAmount = Value
        End Set
    End Property

    Public Property GUID() As String
        Get
            Return _row.GUID
        End Get
        Set(ByVal Value As String)
            _row.GUID = TruncateStringForDB(_row, "GUID", Value)
        End Set
    End Property

    Public Property GiftCardNumber() As String
        Get
            Return _row.GiftCardNumber
        End Get
        Set(ByVal Value As String)
            _row.GiftCardNumber = TruncateStringForDB(_row, "GiftCardNumber", Value)
        End Set
    End Property

    Public Property IsComplete() As Boolean
        Get
            Return _row.IsComplete
        End Get
        Set(ByVal Value As Boolean)
            _row.IsComplete = Value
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

    Public Property IsPosted() As Boolean
        Get
            Return _row.IsPosted
        End Get
        Set(ByVal Value As Boolean)
            _row.IsPosted = Value
        End Set
    End Property

    Public Property KioskTransactionID() As Integer
        Get
            Return _row.KioskTransactionID
        End Get
        Set(ByVal Value As Integer)
            _row.KioskTransactionID = Value
        End Set
    End Property

    Public Property LastExportError() As String
        Get
            Return _row.LastExportError
        End Get
        Set(ByVal Value As String)
            _row.LastExportError = TruncateStringForDB(_row, "LastExportError", Value)
        End Set
    End Property

    Public Property OtherFee() As Integer
        Get
            Return _row.OtherFee
        End Get
        Set(ByVal Value As Integer)
            _row.OtherFee = Value
        End Set
    End Property

    Public Property PhoneAccount() As String
        Get
            Return _row.PhoneAccount
        End Get
        Set(ByVal Value As String)
            _row.PhoneAccount = TruncateStringForDB(_row, "PhoneAccount", Value)
        End Set
    End Property

    Public Property PhoneProviderID() As Integer
        Get
            Return _row.PhoneProviderID
        End Get
        Set(ByVal Value As Integer)
            _row.PhoneProviderID = Value
        End Set
    End Property

    Public Property Qty1() As Integer
        Get
            Return _row.Qty1
        End Get
        Set(ByVal Value As Integer)
            _row.Qty1 = Value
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

    Public Property Qty100() As Integer
        Get
            Return _row.Qty100
        End Get
        Set(ByVal Value As Integer)
            _row.Qty100 = Value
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

    Public Property Qty5() As Integer
        Get
            Return _row.Qty5
        End Get
        Set(ByVal Value As Integer)
            _row.Qty5 = Value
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

    Public Property QtyCredit() As Integer
        Get
            Return _row.QtyCredit
        End Get
        Set(ByVal Value As Integer)
            _row.QtyCredit = Value
        End Set
    End Property

    Public Property ReceiptNumber() As String
        Get
            Return _row.ReceiptNumber
        End Get
        Set(ByVal Value As String)
            _row.ReceiptNumber = TruncateStringForDB(_row, "ReceiptNumber", Value)
        End Set
    End Property

    Public Property State() As String
        Get
            Return _row.State
        End Get
        Set(ByVal Value As String)
            _row.State = TruncateStringForDB(_row, "State", Value)
        End Set
    End Property

    Public Property Type() As TransactionType
        Get
            ' Converts the stored integer to the enum; a number that is not a defined member still
            ' converts without error.
            Return CType(_row.TransactionType, TransactionType)
        End Get
        Set(ByVal Value As TransactionType)
            _row.TransactionType = Value
        End Set
    End Property

    ''' <summary>
    ''' The code of the kiosk (its cash drawer's KioskCode) the transaction was made at.
    ''' </summary>
    Public Property KioskCode() As String
        Get
            ' The kiosk code is stored in the ATMCode column.
            Return _row.ATMCode
        End Get
        Set(ByVal Value As String)
            _row.ATMCode = TruncateStringForDB(_row, "ATMCode", Value)
        End Set
    End Property

    Public Property ZIP() As String
        Get
            Return _row.ZIP
        End Get
        Set(ByVal Value As String)
            _row.ZIP = TruncateStringForDB(_row, "ZIP", Value)
        End Set
    End Property
#End Region

#Region "Types and processing"
    ''' <summary>
    ''' Kinds of kiosk transaction: cash ones are numbered from 10, card ones from 20.
    ''' </summary>
    Public Enum TransactionType
        ''' <summary>
        ''' Cash types run from 10 to 12 and card types from 20 to 23; GetCreditCardTransTypeString
        ''' depends on every card type starting with the digit 2.
        ''' </summary>
        CashDeposit = 10
        CashPhoneDeposit = 11
        CashPhoneDebitDeposit = 12
        CreditCardDeposit = 20
        CreditCardPhoneDeposit = 21
        CreditPhoneDebitDeposit = 22
        GiftCardCCPurchase = 23
    End Enum

    ''' <summary>
    ''' A LIKE pattern of the card transaction types (20 to 29).
    ''' </summary>
    Public Shared Function GetCreditCardTransTypeString() As String
        ' In a LIKE pattern, the underscore matches exactly one character, so "2_" matches only
        ' two-character values that begin with 2.
        Return "2_"
    End Function

    ''' <summary>
    ''' Posts the complete, unposted deposits made at the kiosks to the residents' accounts (as
    ''' receipts of the kiosk's cash drawer) and marks them posted. Phone deposits are left to
    ''' ExportKioskTransactions.
    ''' </summary>
    Public Shared Sub ProcessKioskTransactions()
        ' The complete, unposted transactions are loaded first. The kiosk drawers are then loaded
        ' once, before the loop, and reused for every transaction.
        Dim pending As New KioskTransactionList
        pending.DBFind(True, KioskTransactionList.DBFindEnum.AllUnpostedComplete, 0)
        Dim drawers As New CashDrawerList
        drawers.DBFind(CashDrawerList.DBFindEnum.AllKioskDrawers, 0)
        For Each kt As KioskTransaction In pending
            ' Only plain cash and card deposits are posted. Any other type is skipped and stays
            ' unposted, so it is loaded again on every run.
            If kt.Type <> TransactionType.CashDeposit AndAlso kt.Type <> TransactionType.CreditCardDeposit Then Continue For
            Dim residents As New FinancialEntityList
            residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, kt.EntityID, Nothing, Nothing)
            ' If no resident has this EntityID, the transaction is skipped and stays unposted
            ' until a later run finds one.
            If residents.Count = 0 Then Continue For
            Dim drawer As CashDrawer = Nothing
            ' Drawers are matched by trimmed kiosk code, ignoring case. The loop does not stop at
            ' the first match, so the last matching drawer wins; with no match, drawer ID 0 is
            ' passed.
            For Each d As CashDrawer In drawers
                If String.Compare(d.KioskCode.Trim, kt.KioskCode.Trim, True) = 0 Then drawer = d
            Next
            Dim db As clDatabase.Database = GlobalSettings.Database
            ' Each deposit gets its own database transaction, so a failure rolls back only that
            ' deposit and the loop goes on to the next.
            Try
                db.JoinTransaction()
                ' For example, receipt "R100", depositor "Pat" and comment "cash" give "Kiosk
                ' Deposit R100 by Pat : cash". Empty parts are left out together with their
                ' separators.
                Dim comment As String = "Kiosk Deposit " & kt.ReceiptNumber.Trim
                If kt.Depositor.Trim.Length > 0 Then comment &= " by " & kt.Depositor.Trim
                If kt.Comment.Trim.Length > 0 Then comment &= " : " & kt.Comment.Trim
                ' The receipt goes to the first resident found, for the transaction's amount, with
                ' DatePosted passed for both date arguments. It carries the transaction's GUID and
                ' the matched drawer's ID, or 0 when no drawer matched.
                residents.Item(0).CashReceipt(db, Nothing, kt.Amount, comment, Transaction.AddTypeEnum.Import, kt.DatePosted, kt.DatePosted, kt.GUID, 0, 0, False, Nothing, "", If(drawer Is Nothing, 0, CInt(drawer.CashDrawerID)), Nothing, 0)
                ' The posted flag is saved inside the same database transaction as the receipt, so
                ' both commit together or both roll back.
                kt.IsPosted = True
                kt.DBUpdate()
                db.CommitTransaction()
            Catch ex As Exception
                db.RollbackTransaction()
                ' The failure is written to the event log with the receipt number; the transaction
                ' stays unposted in the database and is tried again on a later run.
                EventLogEntry(GetType(KioskTransaction), "Kiosk transaction " & kt.ReceiptNumber & " not posted: " & ex.Message, EventLogType.Error)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Sends the phone deposits not yet exported through the kiosk interface (SELROLOR) and marks
    ''' them exported, or keeps the error on the transaction.
    ''' </summary>
    Public Shared Sub ExportKioskTransactions()
        ' When the interface is turned off, nothing is loaded or changed.
        If Not GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then Return
        Dim pending As New KioskTransactionList
        pending.DBFind(True, KioskTransactionList.DBFindEnum.AllExportableUnexported, 0)
        For Each kt As KioskTransaction In pending
            ' Each export has its own Try, so one failure does not stop the others.
            Try
                Dim io As New SELROLORKioskTransactionIO With {.KioskTrans = kt}
                io.Export()
                kt.IsExported = True
                ' A successful export clears any error left from an earlier attempt.
                kt.LastExportError = ""
            Catch ex As Exception
                ' On failure, only the message is recorded and IsExported is left as it was, so
                ' the transaction can be picked up again on a later run.
                kt.LastExportError = ex.Message
            End Try
            ' The row is saved after both success and failure, so either the exported flag or the
            ' error is stored. An exception raised by DBUpdate itself is not caught and ends the
            ' loop.
            kt.DBUpdate()
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Overrides the base save hook so that DBSaveHandler writes the given rows through the
    ''' kiosk-transactions data adapter of the global database.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.KioskTransactions.DataAdapter, rows)
    End Sub

End Class
