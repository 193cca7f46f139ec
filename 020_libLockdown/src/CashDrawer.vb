' Wraps one row of the CashDrawers typed dataset as a business object whose properties read and
' write that row directly, with validation, insert preparation and saving supplied through
' TableBase overrides. Constructors either add a new row filled with defaults to a dataset or wrap
' an existing row, and each one runs NewPrep before and NewPost after. Account data is loaded
' lazily: Accounts and PrimaryAccount call LoadAccounts, which asks first for the drawer's cash
' asset accounts and then for its over/short expense accounts, and PrimaryAccount takes item 0 of
' that list. Counting a drawer, through CloseDrawer or CountPettyCash, runs inside a joined
' database transaction. It writes a count transaction, adds an over/short transaction when the
' counted amount differs from the expected one, and links the counted transactions to the count.
' Bill-acceptor fill tracking and the redirecting of global options and users to a replacement
' drawer build on the same row.
Imports clDatabase.dsCashDrawers
Imports clDatabase.dsUserOptions
Imports System.Data.SqlClient
''' <summary>
''' AllowedUserID is the only member tied to ISecurityItem. Property setters change only the
''' in-memory row, and nothing reaches the database until DBUpdate or DBNew runs through TableBase.
''' </summary>
Public Class CashDrawer
    Inherits TableBase
    Implements ISecurityItem

#Region "Constructors"
    ''' <summary>
    ''' Creates a private dsCashDrawers, so a drawer built this way lives alone in its own dataset.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsCashDrawers
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row as it is and applies none of the NewData defaults. _Baserow must refer
    ''' to the same row so that TableBase works on the data these properties expose.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsCashDrawers.CashDrawersRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new defaulted row to the caller's dataset, so several new drawers can share one
    ''' dataset and be saved together.
    ''' </summary>
    Public Sub New(ByRef DS As clDatabase.dsCashDrawers)
        NewPrep()
        NewData(DS)
        NewPost()
    End Sub

    ''' <summary>
    ''' Every column gets a value before AddCashDrawersRow. The defaults are not all saveable:
    ''' BankAccountID 0 fails Validate until it is set, and LedgerReference 0 is replaced in
    ''' DBNewPrep when the row is inserted.
    ''' </summary>
    Public Sub NewData(ByRef DS As clDatabase.dsCashDrawers)
        'Create new row and give it a unique identifier
        _row = DS.CashDrawers.NewCashDrawersRow
        _Baserow = _row
        _row.BankAccountID = 0
        _row.LedgerReference = 0
        _row.Name = "Cash Drawer"
        _row.IsKiosk = False
        _row.KioskFolder = ""
        _row.KioskLastTransaction = 0
        _row.BankingFee = 0
        _row.BankingFeeFundID = 0
        _row.PettyCashDrawer = False
        ' An empty KioskCode makes Validate skip its uniqueness check.
        _row.KioskCode = String.Empty
        _row.IsActive = True
        _row.LastUncountedReceiptPrint = New Date(1900, 1, 1)
        _row.AllowedUserID = 0
        ' New drawers start in NORMAL rather than STOPPED, the enum's zero value.
        _row.BookingKioskStatus = BookingKioskStatuses.NORMAL
        _row.MinAmtForBankingFee = 0
        _row.SecondBankingFee = 0
        _row.SecondBankingFeeFundID = 0
        _row.BondFee = 0
        _row.BondFeeFundID = 0
        _row.BondFeeEnabled = False
        _row.AltFeesFeeEnabled = False
        _row.AltFeesFee = 0
        _row.FeesFeeFundID = 0
        _row.HideChargeFee = False

        ' The fill columns are set to 0 here, and their getters also report 0 for DB nulls on rows
        ' loaded from storage. MaxFillCount 0 disables StoreFillPercent, and AlertPercent 0
        ' disables ShouldAlertBeDisplayed.
        _row.MaxFillCount = 0
        _row.AlertPercent = 0
        _row.FillPercent = 0

        'ADD ROW TO DS
        DS.CashDrawers.AddCashDrawersRow(_row)
    End Sub
#End Region

#Region "Data Fields"
    Protected _row As CashDrawersRow
    ''' <summary>
    ''' Stays Nothing until LoadAccounts first runs. After that it is reused, so account data is
    ''' refreshed only by calling LoadAccounts again.
    ''' </summary>
    Private _Accounts As AccountList

    Public ReadOnly Property CashDrawerID() As Long
        Get
            Return _row.CashDrawerID
        End Get
    End Property

    Public Property Name() As String
        Get
            ' Reads are trimmed but the stored value is not, so Validate checks the length of the
            ' untrimmed row value.
            Return _row.Name.Trim
        End Get
        Set(ByVal Value As String)
            _row.Name = TruncateStringForDB(_row, "Name", Value)
        End Set
    End Property

    Public Property BankAccountID() As Integer
        Get
            Return _row.BankAccountID
        End Get
        Set(ByVal Value As Integer)
            ' Only negative values are rejected here. Zero is accepted, but Validate requires a
            ' value of 1 or more before the row can be saved.
            If Value >= 0 Then
                _row.BankAccountID = Value
            Else
                Throw New ArgumentException("BankAccountID cannot be negative.")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Has no setter. The value comes from NewData (0) and from DBNewPrep, and LoadAccounts uses it
    ''' to select this drawer's ledger accounts.
    ''' </summary>
    Public ReadOnly Property LedgerReference() As Integer
        Get
            Return _row.LedgerReference
        End Get
    End Property

    Public ReadOnly Property Accounts() As AccountList
        Get
            If _Accounts Is Nothing Then
                LoadAccounts()
            End If
            Return _Accounts
        End Get
    End Property

    Public Property IsKiosk() As Boolean
        Get
            Return _row.IsKiosk
        End Get
        Set(ByVal Value As Boolean)
            _row.IsKiosk = Value
        End Set
    End Property

    Public Property KioskFolder() As String
        Get
            Return _row.KioskFolder
        End Get
        Set(ByVal Value As String)
            ' Unlike Name and KioskCode, this passes an extra False argument to
            ' TruncateStringForDB.
            _row.KioskFolder = TruncateStringForDB(_row, "KioskFolder", Value, False)
        End Set
    End Property

    Public Property KioskLastTransaction() As Integer
        Get
            Return _row.KioskLastTransaction
        End Get
        Set(ByVal Value As Integer)
            _row.KioskLastTransaction = Value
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

    Public Property BankingFeeFundID() As Integer
        Get
            Return _row.BankingFeeFundID
        End Get
        Set(ByVal Value As Integer)
            _row.BankingFeeFundID = Value
        End Set
    End Property

    Public Property MinAmtForBankingFee() As Integer
        Get
            Return _row.MinAmtForBankingFee
        End Get
        Set(ByVal value As Integer)
            _row.MinAmtForBankingFee = value
        End Set
    End Property

    Public Property PettyCashDrawer() As Boolean
        Get
            Return _row.PettyCashDrawer
        End Get
        Set(ByVal Value As Boolean)
            _row.PettyCashDrawer = Value
        End Set
    End Property

    Public Property KioskCode() As String
        Get
            Return _row.KioskCode
        End Get
        Set(ByVal value As String)
            _row.KioskCode = TruncateStringForDB(_row, "KioskCode", value)
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property

    Public Property LastUncountedReceiptPrint() As Date
        Get
            Return _row.LastUncountedReceiptPrint
        End Get
        Set(ByVal Value As Date)
            _row.LastUncountedReceiptPrint = Value
        End Set
    End Property

    Public Property AllowedUserID() As Integer Implements ISecurityItem.AllowedUserID
        Get
            Return _row.AllowedUserID
        End Get
        Set(ByVal Value As Integer)
            _row.AllowedUserID = Value
        End Set
    End Property

    ''' <summary>
    ''' STOPPED is 0 and NORMAL is 1. BookingKioskStatus stores and returns the member through the
    ''' row's column.
    ''' </summary>
    Public Enum BookingKioskStatuses
        [STOPPED]
        [NORMAL]
    End Enum

    Public Property BookingKioskStatus() As BookingKioskStatuses
        Get
            Return _row.BookingKioskStatus
        End Get
        Set(ByVal Value As BookingKioskStatuses)
            _row.BookingKioskStatus = Value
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

    Public Property SecondBankingFeeFundID() As Integer
        Get
            Return _row.SecondBankingFeeFundID
        End Get
        Set(ByVal Value As Integer)
            _row.SecondBankingFeeFundID = Value
        End Set
    End Property

    Public Property BondFee() As Integer
        Get
            Return _row.BondFee
        End Get
        Set(ByVal Value As Integer)
            _row.BondFee = Value
        End Set
    End Property

    Public Property BondFeeFundID() As Integer
        Get
            Return _row.BondFeeFundID
        End Get
        Set(ByVal Value As Integer)
            _row.BondFeeFundID = Value
        End Set
    End Property

    Public Property BondFeeEnabled() As Boolean
        Get
            Return _row.BondFeeEnabled
        End Get
        Set(ByVal Value As Boolean)
            _row.BondFeeEnabled = Value
        End Set
    End Property

    Public Property AltFeesFeeEnabled() As Boolean
        Get
            Return _row.AltFeesFeeEnabled
        End Get
        Set(ByVal Value As Boolean)
            _row.AltFeesFeeEnabled = Value
        End Set
    End Property

    Public Property AltFeesFee() As Integer
        Get
            Return _row.AltFeesFee
        End Get
        Set(ByVal Value As Integer)
            _row.AltFeesFee = Value
        End Set
    End Property

    Public Property FeesFeeFundID() As Integer
        Get
            Return _row.FeesFeeFundID
        End Get
        Set(ByVal Value As Integer)
            _row.FeesFeeFundID = Value
        End Set
    End Property

    ''' <summary>
    ''' The property name differs from its column, HideChargeFee, which NewData sets to False.
    ''' </summary>
    Public Property HideChargeFeeCheckBox As Boolean
        Get
            Return _row.HideChargeFee
        End Get
        Set(value As Boolean)
            _row.HideChargeFee = value
        End Set
    End Property

    Public Property MaxFillCount() As Integer
        Get
            ' A DB null reads as 0, so callers never see a null. That matters because MaxFillCount
            ' 0 turns off fill tracking.
            If (_row.IsMaxFillCountNull) Then
                Return 0
            Else
                Return _row.MaxFillCount
            End If
        End Get
        Set(ByVal value As Integer)
            _row.MaxFillCount = value
        End Set
    End Property

    Public Property FillPercent() As Integer
        Get
            If (_row.IsFillPercentNull) Then
                Return 0
            Else
                Return _row.FillPercent
            End If
        End Get
        Set(ByVal value As Integer)
            _row.FillPercent = value
        End Set
    End Property

    Public Property AlertPercent() As Integer
        Get
            If (_row.IsAlertPercentNull) Then
                Return 0
            Else
                Return _row.AlertPercent
            End If
        End Get
        Set(ByVal value As Integer)
            _row.AlertPercent = value
        End Set
    End Property

    ''' <summary>
    ''' When drawer stashing is enabled, the amount is the DBSum of uncounted cash transactions for
    ''' this drawer. Otherwise it is the primary account's balance. Any exception, including a
    ''' drawer with no accounts, returns 0, so 0 cannot tell an empty drawer from a failed lookup.
    ''' </summary>
    Public ReadOnly Property UncountedAmount As Long
        Get
            Try
                If GlobalSettings.UserOptions.EnableCashDrawerStashing Then
                    Dim trans As New TransactionList
                    trans.DBFind(False, TransactionList.DBFindEnum.UncountedCashByDrawer, CashDrawerID)
                    Return TransactionList.DBSum(TransactionList.DBSumEnum.UncountedCashByDrawer, CashDrawerID, Nothing, Nothing)
                Else
                    Return PrimaryAccount.Balance
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Updates FillPercent only in memory, and only when MaxFillCount is positive, which avoids
    ''' dividing by zero. VB's "/" divides as floating point before CInt rounds. For example, 450
    ''' bills with MaxFillCount 1000 gives 45, 2 bills with a maximum of 3 gives 66.67, which
    ''' becomes 67, and counts above the maximum give values over 100.
    ''' </summary>
    Public Sub StoreFillPercent(Optional ByVal Transactions As TransactionList = Nothing)
        If (MaxFillCount > 0) Then
            Dim BillCount As Integer = CountOfBillsInAcceptor(Transactions)
            FillPercent = CInt(BillCount / MaxFillCount * 100)
        End If
    End Sub

    ''' <summary>
    ''' With no list passed in, it counts the drawer's uncounted cash transactions. It then sums the
    ''' per-denomination quantity columns of their TransactionDetails rows in a single scalar query.
    ''' </summary>
    Public Function CountOfBillsInAcceptor(Optional ByVal Transactions As TransactionList = Nothing) As Integer
        If Transactions Is Nothing Then
            Transactions = New TransactionList
            Transactions.DBFind(False, TransactionList.DBFindEnum.UncountedCashByDrawer, CashDrawerID)
        End If

        ' The text is placed straight after IN, so it must already be a parenthesised list of IDs.
        Dim TransactionIDs As String = Transactions.BuildTransactionIDList
        Dim BillCount As Object
        Dim CountValue As Integer = 0

        Dim Params As New List(Of SqlParameter)
        Dim SQLScalar As String = "SELECT SUM(Qty1) + SUM(Qty2) + SUM(Qty5) + SUM(Qty10) + SUM(Qty20) + SUM(Qty50) + SUM(Qty100) " & vbCrLf & _
            "            FROM TransactionDetails WHERE TransactionID in " & TransactionIDs

        BillCount = GlobalSettings.Database.SQLScalar(SQLScalar, Params.ToArray)

        ' When no detail rows match, SQL SUM yields NULL, which arrives as DBNull and is returned
        ' as 0.
        If BillCount Is Nothing OrElse BillCount Is DBNull.Value Then
            CountValue = 0
        Else
            CountValue = CInt(BillCount)
        End If

        Return CountValue
    End Function

    ''' <summary>
    ''' The alert shows once the fill reaches or passes the threshold. For example, AlertPercent 80
    ''' with FillPercent 80 returns True, FillPercent 79 returns False, and AlertPercent 0 always
    ''' returns False.
    ''' </summary>
    Public Function ShouldAlertBeDisplayed() As Boolean
        Return AlertPercent > 0 AndAlso Not (FillPercent < AlertPercent)
    End Function

    Public Enum CashDrawerTransGroupEnum
        CurrentCountTrans
        PreviousCountTrans
        CashDeposit ' 2 and 3: deposit groups the older cash drawer report matches on; not count groups
        CoinCashDeposit
    End Enum
    ''' <summary>
    ''' Only the two count groups have titles. CashDeposit and CoinCashDeposit fall through the
    ''' Select and return Nothing.
    ''' </summary>
    Public Function ItemGroupName(ByVal Group As CashDrawerTransGroupEnum) As String
        Select Case Group
            Case CashDrawerTransGroupEnum.CurrentCountTrans : Return "Current Cash Drawer Activity"
            Case CashDrawerTransGroupEnum.PreviousCountTrans : Return "Previous Cash Drawer Activity"
        End Select
        Return Nothing
    End Function

#Region "Generic Table Handling"
    ''' <summary>
    ''' Runs the checks in order and throws ArgumentException at the first failure: name present,
    ''' bank account ID at least 1, kiosk code unique, and petty-cash flag unchanged while money
    ''' remains.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.Name.Length < 1 Then Throw New ArgumentException("Cash Drawer name must be specified.")
        If (_row.BankAccountID < 1) Then Throw New ArgumentException("Bank account must be specified.")

        ' Loads every stored drawer and compares trimmed codes without regard to case, skipping
        ' the row with this drawer's own ID. For example, " k1" clashes with "K1" on another
        ' drawer.
        If (_row.KioskCode.Length > 0) Then
            Dim CashDrawers As New CashDrawerList
            CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, 0)
            For Each cash As CashDrawer In CashDrawers
                If (cash.CashDrawerID <> _row.CashDrawerID) Then
                    If (String.Compare(cash.KioskCode.Trim, _row.KioskCode.Trim, True) = 0) Then
                        Throw New ArgumentException("If a Kiosk Code is entered, it must be unique")
                    End If
                End If
            Next
        End If


        ' IsFieldModified comes from TableBase. PrimaryAccount loads the accounts if they are not
        ' loaded yet, so this check needs the drawer to have at least one account.
        If IsFieldModified("PettyCashDrawer") Then
            If PrimaryAccount.Balance <> 0 Then
                Throw New ArgumentException("Cash drawer cannot change petty cash designation while it has a balance")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the next ledger reference from the CashDrawerLedgerRefSite setting at insert time. If
    ''' the setting holds "7", the drawer gets 8 and 8 is saved with "7" passed as the previous
    ''' value. With no setting, the default "0" gives the first drawer 1.
    ''' </summary>
    Protected Overrides Sub DBNewPrep()
        Dim database As clDatabase.Database = GlobalSettings.Database
        Dim LedgerReferenceSite As Integer = CInt(GlobalSettings.Registry.GetSettingDBSafe("CashDrawerLedgerRefSite", "0", database))
        LedgerReferenceSite = LedgerReferenceSite + 1
        GlobalSettings.Registry.SaveSettingDBSafe("CashDrawerLedgerRefSite", LedgerReferenceSite.ToString, (LedgerReferenceSite - 1).ToString, database, False)
        _row.LedgerReference = LedgerReferenceSite
    End Sub

    ''' <summary>
    ''' Previews the same number DBNewPrep would assign, using a different registry read. It saves
    ''' nothing, so repeated calls return the same value until a drawer is inserted.
    ''' </summary>
    Public Function GetNextCashDrawerNumber() As Long
        Dim database As clDatabase.Database = GlobalSettings.Database
        Dim LedgerReferenceSite As Integer = CInt(GlobalSettings.Registry.GetSettingDB("CashDrawerLedgerRefSite", "0", database, True, False))
        LedgerReferenceSite = LedgerReferenceSite + 1
        Return LedgerReferenceSite
    End Function

    Protected Overrides Sub DBNewPost()

    End Sub

    ''' <summary>
    ''' Hands the changed rows and the CashDrawers data adapter to the shared TableBase save
    ''' routine.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.CashDrawers.DataAdapter, rows)
    End Sub
#End Region

    ''' <summary>
    ''' The list is created only once and then refilled. The asset-drawer lookup passes True as its
    ''' first argument and the over/short lookup passes False. Both lookups are keyed by this
    ''' drawer's LedgerReference and BankAccountID.
    ''' </summary>
    Public Sub LoadAccounts()
        If _Accounts Is Nothing Then _Accounts = New AccountList
        _Accounts.DBFindAccount(True, AccountList.AccountType.ASSET_CASH_DRAWER, Nothing, Nothing, LedgerReference, BankAccountID, True)
        _Accounts.DBFindAccount(False, AccountList.AccountType.EXPENSE_CASH_OVERSHORT, Nothing, Nothing, LedgerReference, BankAccountID, True)
    End Sub

    ''' <summary>
    ''' Returns item 0 of the loaded list, so at least one account must have been found for this
    ''' drawer.
    ''' </summary>
    Public Function PrimaryAccount() As Account
        If _Accounts Is Nothing Then LoadAccounts()
        Return _Accounts.Item(0)
    End Function

    ''' <summary>
    ''' Friend, so it can be called only within this assembly. BypassSecurity only suppresses the
    ''' SecurityException for users who lack the count permissions; every other check still runs.
    ''' </summary>
    Friend Function NoSecurityCloseDrawer(ByVal Transactions As TransactionList,
                                          ByVal ActualCount As Long,
                                          ByVal Comment As String,
                                          ByVal DateWritten As Date,
                                          ByVal DatePosted As Date,
                                          ByVal GUIDReference As String) As Long
        Return CloseDrawer(Transactions, ActualCount, Comment, DateWritten, DatePosted, True, GUIDReference)
    End Function

    ''' <summary>
    ''' The public entry point always enforces the MoneyCount or ImportExport permission check.
    ''' </summary>
    Public Function CloseDrawer(ByVal Transactions As TransactionList,
                                ByVal ActualCount As Long,
                                ByVal Comment As String,
                                ByVal DateWritten As Date,
                                ByVal DatePosted As Date,
                                ByVal GUIDReference As String) As Long
        Return CloseDrawer(Transactions, ActualCount, Comment, DateWritten, DatePosted, False, GUIDReference)
    End Function

    ''' <summary>
    ''' All input checks run before the database transaction is joined. The steps are: find the bank
    ''' account in GlobalSettings.BankAccounts, require at least one transaction, require every
    ''' transaction to belong to this drawer, then check permissions. Returns the new count
    ''' transaction's ID.
    ''' </summary>
    Private Function CloseDrawer(ByVal Transactions As TransactionList,
                                 ByVal ActualCount As Long,
                                 ByVal Comment As String,
                                 ByVal DateWritten As Date,
                                 ByVal DatePosted As Date,
                                 ByVal BypassSecurity As Boolean,
                                 ByVal GUIDReference As String) As Long
        Dim database As clDatabase.Database = GlobalSettings.Database
        Dim Transaction As Transaction
        Dim CountTrans As Transaction
        Dim BankAccount As BankAccount
        Dim strAdds As String
        Dim strComment As String
        Dim CountTransID As Long = 0

        BankAccount = GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, BankAccountID)
        If BankAccount Is Nothing Then
            Throw New Exception("Could not find the bank account associated with this cash drawer.  You may not have the appropriate security access.")
        End If

        If Transactions.Count < 1 Then
            Throw New Exception("There are no transactions in this cash drawer.")
        End If

        For Each Transaction In Transactions
            If Not Transaction.CashDrawerID = CashDrawerID Then Throw New Exception("Attempted to count a transaction on the incorrect cash drawer")
        Next

        ' The user needs either flag. Without both, the call throws unless BypassSecurity is set.
        If Not (GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.MoneyCount) Or GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ImportExport)) Then
            If Not BypassSecurity Then Throw New SecurityException
        End If

        Try
            ' From here until CommitTransaction, any failure rolls everything back. The error is
            ' then rethrown as GetBaseException, the innermost exception, rather than the outer
            ' one.
            database.JoinTransaction()
            LoadAccounts()
            BankAccount.LoadAccounts()

            'Create count transaction
            CountTrans = New Transaction
            CountTrans.PrimaryEntityID = 0
            CountTrans.Type = Transaction.TransactionType.MoneyCount
            ' The drawer total of Transactions is the expected amount here and again in the over/short
            ' difference, so both entries rest on the same figure.
            CountTrans.WriteAmount = Transactions.TotalCashDrawerAmount
            ' WriteAmount holds the expected total and ClrAmount the counted amount. The count is
            ' posted but left uncleared.
            CountTrans.ClrAmount = ActualCount
            CountTrans.CashDrawerID = CashDrawerID
            CountTrans.BankAccountID = BankAccount.BankAccountID
            strAdds = Transactions.GetAddsList
            If strAdds.Trim.Length > 0 Then
                strAdds = " : ADD(S) " & strAdds
            End If
            If Comment.Trim.Length > 0 Then
                strComment = " : " & Comment
            Else
                strComment = ""
            End If
            ' The comment has the form "MONEY COUNT OF <NAME IN CAPITALS> BY <first> <last>". It
            ' is followed by " : ADD(S) <adds>" when GetAddsList returns text, and by " :
            ' <comment>" when a comment was given.
            CountTrans.CommentOrig = "MONEY COUNT OF " & Name.ToUpper & " BY " & GlobalSettings.CurrentUser.FirstName & " " & _
                GlobalSettings.CurrentUser.LastName & strAdds & strComment
            CountTrans.IsCleared = False
            CountTrans.IsPosted = True
            CountTrans.DateWritten = DateWritten
            CountTrans.DatePosted = DatePosted
            ' An empty GUID reference leaves the transaction's own default in place.
            If GUIDReference.Length > 0 Then
                CountTrans.GUIDReference = GUIDReference
            End If
            ' DBNew must run before TransactionID is read. The over/short entry and every counted
            ' transaction use that ID as their MoneyCountID, and the over/short entry also uses it
            ' as its parent.
            CountTrans.DBNew()
            CountTransID = CountTrans.TransactionID
            CountTrans.Post(True)

            'Create over short transaction
            If (ActualCount <> Transactions.TotalCashDrawerAmount) Then
                Dim DiffAmount As Long = Transactions.TotalCashDrawerAmount - ActualCount

                Dim OverShortTrans As New Transaction
                OverShortTrans.PrimaryEntityID = GlobalSettings.UserOptions.OverShortEntityID
                OverShortTrans.Type = Transaction.TransactionType.MoneyCountError
                OverShortTrans.WriteAmount = DiffAmount
                OverShortTrans.ClrAmount = DiffAmount
                OverShortTrans.CashDrawerID = CountTrans.CashDrawerID
                OverShortTrans.CommentOrig = "MONEY COUNT MISMATCH BY " & GlobalSettings.CurrentUser.FirstName & " " & GlobalSettings.CurrentUser.LastName
                OverShortTrans.IsPosted = True
                OverShortTrans.IsCleared = True
                OverShortTrans.MoneyCountID = CountTrans.TransactionID
                OverShortTrans.BankAccountID = BankAccount.BankAccountID
                OverShortTrans.DatePosted = CountTrans.DatePosted
                OverShortTrans.DateWritten = CountTrans.DateWritten
                OverShortTrans.ParentTransactionID = CountTrans.TransactionID
                OverShortTrans.DBNew()
                OverShortTrans.Post(True)
            End If

            'Save changes on old transactions
            For Each Transaction In Transactions
                Transaction.IsCleared = True
                Transaction.MoneyCountID = CountTrans.TransactionID
                Transaction.DateCleared = CountTrans.DatePosted
            Next

            ' After saving, the caller's list is emptied, so callers must not rely on its contents
            ' once the call returns.
            Transactions.DBUpdate()
            Transactions.Clear()

            'set drawer balance status
            GlobalSettings.UserOptions.SetCashDrawerBalanceStatus(CInt(CashDrawerID), 0)

            'Reset FillPercent
            FillPercent = 0

            DBUpdate()

            database.CommitTransaction()
        Catch e As Exception
            database.RollbackTransaction()
            Throw e.GetBaseException
        End Try
        ' Refreshes cached drawer totals after the commit. Failures here are ignored, so a
        ' committed count still returns its ID.
        Try
            GlobalSettings.LoadCashDrawerAmount()
            GlobalSettings.LoadSavingsCashDrawerAmount()
            GlobalSettings.LoadBondAgencyCashDrawerAmount()
        Catch ex As Exception
        End Try

        Return CountTransID
    End Function

    ''' <summary>
    ''' Works only on petty-cash drawers and has no permission check of its own. The expected amount
    ''' is the primary account's balance rather than a transaction total. The count and the mismatch
    ''' entry are created already cleared.
    ''' </summary>
    Public Function CountPettyCash(ByVal CountAmount As Long, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date) As Long
        If Not PettyCashDrawer Then
            Throw New Exception("Cannot count petty cash on a standard cash drawer")
        End If

        Dim Transactions As New TransactionList
        ' These uncounted transactions are only linked to the count below. Their IsCleared and
        ' DateCleared are left as they are.
        Transactions.DBFind(True, TransactionList.DBFindEnum.UncountedCashByDrawer, CashDrawerID)

        Dim PettyCountTrans As New Transaction
        PettyCountTrans.Type = Transaction.TransactionType.PettyCashCount
        PettyCountTrans.CashDrawerID = CashDrawerID
        ' The expected amount is the balance read before the count is posted.
        PettyCountTrans.WriteAmount = PrimaryAccount.Balance
        PettyCountTrans.ClrAmount = CountAmount
        PettyCountTrans.DateWritten = DateWritten
        PettyCountTrans.DatePosted = DatePosted
        PettyCountTrans.BankAccountID = BankAccountID
        PettyCountTrans.IsPosted = True
        PettyCountTrans.IsCleared = True
        PettyCountTrans.CommentOrig = Comment

        Dim database As clDatabase.Database = GlobalSettings.Database
        Try
        database.JoinTransaction()
        PettyCountTrans.DBNew()
        PettyCountTrans.Post(True)

        ' The balance is read again here, after the count has been posted. For example, a balance
        ' of 2000 and a count of 1800 gives a mismatch of 200.
        Dim Diff As Long = PrimaryAccount.Balance - CountAmount

        If Diff <> 0 Then
            Dim OverShortCodeTrans As New Transaction
            OverShortCodeTrans.PrimaryEntityID = GlobalSettings.UserOptions.OverShortEntityID
            OverShortCodeTrans.Type = Transaction.TransactionType.PettyCashCountError
            OverShortCodeTrans.CashDrawerID = CashDrawerID
            OverShortCodeTrans.WriteAmount = Diff
            OverShortCodeTrans.ClrAmount = Diff
            OverShortCodeTrans.DateWritten = DateWritten
            OverShortCodeTrans.DatePosted = DatePosted
            OverShortCodeTrans.BankAccountID = BankAccountID
            OverShortCodeTrans.IsPosted = True
            OverShortCodeTrans.IsCleared = True
            OverShortCodeTrans.CommentOrig = "PETTY CASH COUNT MISMATCH BY " & _
                        GlobalSettings.CurrentUser.FirstName & " " & _
                        GlobalSettings.CurrentUser.LastName

            OverShortCodeTrans.DBNew()
            OverShortCodeTrans.Post(True)
        End If

        ' Each transaction is saved on its own, inside the surrounding database transaction.
        For Each trans As Transaction In Transactions
            trans.MoneyCountID = PettyCountTrans.TransactionID
            trans.DBUpdate()
        Next

        database.CommitTransaction()
        Catch e As Exception
            database.RollbackTransaction()
            ' A bare Throw rethrows the original exception unchanged, unlike CloseDrawer's
            ' GetBaseException.
            Throw
        End Try

        Return PettyCountTrans.TransactionID
    End Function

    ''' <summary>
    ''' Builds an unsaved copy in a new private dataset. LedgerReference, the fill settings,
    ''' KioskLastTransaction, LastUncountedReceiptPrint, BookingKioskStatus and HideChargeFee keep
    ''' NewData defaults. Because KioskCode is copied, Validate rejects saving the copy unless its
    ''' code is cleared or changed.
    ''' </summary>
    Public Function DuplicateDrawer() As CashDrawer
        Dim NewDrawer As New CashDrawer

        NewDrawer.Name = Name
        NewDrawer.IsKiosk = IsKiosk
        NewDrawer.PettyCashDrawer = PettyCashDrawer
        NewDrawer.IsActive = IsActive
        NewDrawer.KioskFolder = KioskFolder
        NewDrawer.BankingFee = BankingFee
        NewDrawer.KioskCode = KioskCode
        NewDrawer.BankingFeeFundID = BankingFeeFundID
        NewDrawer.SecondBankingFee = SecondBankingFee
        NewDrawer.SecondBankingFeeFundID = SecondBankingFeeFundID
        NewDrawer.MinAmtForBankingFee = MinAmtForBankingFee

        NewDrawer.BondFeeEnabled = BondFeeEnabled
        NewDrawer.BondFee = BondFee
        NewDrawer.BondFeeFundID = BondFeeFundID

        NewDrawer.BankAccountID = BankAccountID
        NewDrawer.AllowedUserID = AllowedUserID

        NewDrawer.AltFeesFeeEnabled = AltFeesFeeEnabled
        NewDrawer.AltFeesFee = AltFeesFee
        NewDrawer.FeesFeeFundID = FeesFeeFundID

        Return NewDrawer
    End Function

    ''' <summary>
    ''' Every global drawer option that points at this drawer is repointed to the replacement.
    ''' Options that point elsewhere are left alone.
    ''' </summary>
    Public Sub ReplaceCashDrawerSettings(ByVal ReplacementDrawerID As Integer)
        If CashDrawerID = GlobalSettings.UserOptions.BondAgencyCashDrawerID Then
            GlobalSettings.UserOptions.BondAgencyCashDrawerID = ReplacementDrawerID
        End If

        If CashDrawerID = GlobalSettings.UserOptions.CashDrawerID Then
            GlobalSettings.UserOptions.CashDrawerID = ReplacementDrawerID
        End If

        If CashDrawerID = GlobalSettings.UserOptions.SettlementCashDrawerID Then
            GlobalSettings.UserOptions.SettlementCashDrawerID = ReplacementDrawerID
        End If

        If CashDrawerID = GlobalSettings.UserOptions.SavingsCashDrawerID Then
            GlobalSettings.UserOptions.SavingsCashDrawerID = ReplacementDrawerID
        End If

        If CashDrawerID = GlobalSettings.UserOptions.WorkReleaseCashDrawerID Then
            GlobalSettings.UserOptions.WorkReleaseCashDrawerID = ReplacementDrawerID
        End If

        If CashDrawerID = GlobalSettings.UserOptions.SettlementSavingsCashDrawerID Then
            GlobalSettings.UserOptions.SettlementSavingsCashDrawerID = ReplacementDrawerID
        End If

        If CashDrawerID = GlobalSettings.UserOptions.PettyCashDrawerID Then
            GlobalSettings.UserOptions.PettyCashDrawerID = ReplacementDrawerID
        End If

        If CashDrawerID = GlobalSettings.UserOptions.CashDisbursementDrawerID Then
            GlobalSettings.UserOptions.CashDisbursementDrawerID = ReplacementDrawerID
        End If

        If CashDrawerID = GlobalSettings.UserOptions.KioskCashDrawer Then
            GlobalSettings.UserOptions.KioskCashDrawer = ReplacementDrawerID
        End If

        ' Every user assigned to this drawer is moved to the replacement, and they are saved
        ' together only when at least one was found.
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.ByCashDrawerID, CashDrawerID)

        If Users.Count > 0 Then
            For Each User As User In Users
                User.CashDrawerID = ReplacementDrawerID
            Next
            Users.DBUpdate()
        End If
    End Sub
End Class
