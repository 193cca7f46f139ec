' Hosts the register screen's filters and data loading: it loads checks, ACHs, deposits,
' reconciles and uncleared checks for the chosen bank account, then filters and labels whichever
' grid is showing. Four display settings (type, clear state, user, period) each have a label
' builder and a filter builder, and Filter joins the filter clauses with AND. Menu handlers change
' one setting and call UpdateDisplay. ReconcileMode fixes the settings for reconciling and reloads
' with hash snapshots turned on. Loaders read the bank account combo that LoadBankAccounts fills,
' so Start runs that before the first LoadTransactions.
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid

Partial Public Class ucCheckRegister
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Selects the register view. The value picks both the grid brought to the front and the
    ''' transaction-type clause that TypeFilterString builds.
    ''' </summary>
    Public Enum DisplayRegTypeEnum
        Checks = 0
        Deposits
        Reconciles
        ACHs
        Unprinted_Checks
    End Enum
    ''' <summary>
    ''' Selects the clear-state view. The two reconcile-based values need a current reconcile whose
    ''' ID goes into the filter.
    ''' </summary>
    Public Enum DisplayClrEnum
        All = 0
        Cleared
        Unreconciled
        ClearedOnReconcile
        UnreconciledOrClearedOnReconcile
    End Enum
    ''' <summary>
    ''' CurrentUser is 0 and AllUsers is 1, so a zero value means the current user's transactions
    ''' only.
    ''' </summary>
    Public Enum DisplayUserEnum
        AllUsers = 1
        CurrentUser = 0
    End Enum
    Public Enum DisplayPeriodEnum
        Today = 0
        CurrentMonth
        Last3Months
        Last12Months
        Forever
    End Enum

    ''' <summary>
    ''' The reconcile screen, kept as a field so its events can be handled on this control.
    ''' </summary>
    Private WithEvents _ReconcileScreen As ucCheckReconcile
    ''' <summary>
    ''' Set to True by ReconcileMode. CmdClose_Click reads it to decide whether to warn about
    ''' unsaved changes, and the statement import reads it to decide whether to rebuild hashes.
    ''' </summary>
    Private _ReconcileMode As Boolean = False
    ''' <summary>
    ''' Created up front so the ACH list is never Nothing before the first LoadACHs replaces it.
    ''' </summary>
    Private _ACHs As TransactionList = New TransactionList()

    ''' <summary>
    ''' Each of the three dictionaries is replaced as a whole by BuildReconcileClearedTransHash on
    ''' its list, and only when a load is called with LoadTransHashes True.
    ''' </summary>
    Private _CheckHashes As Dictionary(Of Int32, String) = New Dictionary(Of Integer, String)
    Private _AchHashes As Dictionary(Of Int32, String) = New Dictionary(Of Integer, String)
    Private _DepositHashes As Dictionary(Of Int32, String) = New Dictionary(Of Integer, String)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub gridChecks2_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridChecks2.MouseEnterElement, gridACHs.MouseEnterElement
        ' Sets the flag only for column headers and scrollbars, so the flag is True while the
        ' pointer is over one of those parts of the checks or ACH grid and not over a row.
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            ChecksGridDoubleClickFlag = True
        End If
    End Sub
    Private Sub gridChecks2_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridChecks2.MouseLeaveElement, gridACHs.MouseLeaveElement
        ' Clears the flag when the pointer leaves a header or scrollbar. Both the checks and ACH
        ' grids share this single flag.
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            ChecksGridDoubleClickFlag = False
        End If
    End Sub
    Private Sub gridDeposits_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridDeposits.MouseEnterElement
        ' Same header and scrollbar tracking as for checks, but on a separate flag for the
        ' deposits grid.
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            DepositsGridDoubleClickFlag = True
        End If
    End Sub
    Private Sub gridDeposits_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridDeposits.MouseLeaveElement
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            DepositsGridDoubleClickFlag = False
        End If
    End Sub
    Property DisplayUser() As DisplayUserEnum
        Get
            DisplayUser = _DisplayUser
        End Get
        Set(ByVal Val As DisplayUserEnum)
            _DisplayUser = Val
        End Set
    End Property
    ''' <summary>
    ''' Gives the possessive word shown at the start of the view label, for example "My" in "View:
    ''' My Cleared Checks for This Month".
    ''' </summary>
    Private Function DisplayUserString() As String
        Select Case _DisplayUser
            Case DisplayUserEnum.AllUsers
                DisplayUserString = "Anyone's"
            Case DisplayUserEnum.CurrentUser
                DisplayUserString = "My"
            Case Else
                DisplayUserString = "UNKNOWN"
        End Select
    End Function
    ''' <summary>
    ''' Gives no clause for all users. For the current user it gives an equality on the signed-in
    ''' user's ID, for example "UserID = 7".
    ''' </summary>
    Private Function UserFilterString() As String
        Select Case _DisplayUser
            Case DisplayUserEnum.AllUsers
                UserFilterString = ""
            Case DisplayUserEnum.CurrentUser
                UserFilterString = "UserID = " & Globals.GlobalSettings.CurrentUser.UserID
            Case Else
                UserFilterString = ""
        End Select
    End Function

    Property DisplayClr() As DisplayClrEnum
        Get
            DisplayClr = _DisplayClr
        End Get
        Set(ByVal Val As DisplayClrEnum)
            _DisplayClr = Val
        End Set
    End Property
    ''' <summary>
    ''' Gives the clear-state word for the view label. For All it is blank, so the label reads
    ''' "View: My  Checks for ...".
    ''' </summary>
    Private Function DisplayClrString() As String
        Select Case _DisplayClr
            Case DisplayClrEnum.All
                DisplayClrString = ""
            Case DisplayClrEnum.Cleared
                DisplayClrString = "Cleared"
            Case DisplayClrEnum.Unreconciled
                DisplayClrString = "Unreconciled"
            Case DisplayClrEnum.ClearedOnReconcile
                DisplayClrString = "Reconcile Cleared"
            Case DisplayClrEnum.UnreconciledOrClearedOnReconcile
                DisplayClrString = "Possibly Cleared"
            Case Else
                DisplayClrString = "UNKNOWN"
        End Select
        ' The Reconciles and Unprinted Checks views have their own fixed labels in Filter, so the
        ' clear-state word is blanked for them whatever _DisplayClr holds.
        If _DisplayType = DisplayRegTypeEnum.Reconciles Or _DisplayType = DisplayRegTypeEnum.Unprinted_Checks Then
            DisplayClrString = ""
        End If
    End Function
    ''' <summary>
    ''' Builds the clear-state clause for the list filter. Unreconciled and the reconcile-based
    ''' cases also exclude voided transactions, while Cleared does not.
    ''' </summary>
    Private Function ClrFilterString() As String
        Select Case _DisplayClr
            Case DisplayClrEnum.All
                ClrFilterString = ""
            Case DisplayClrEnum.Cleared
                ClrFilterString = "IsCleared = 1"
            Case DisplayClrEnum.Unreconciled
                ClrFilterString = "IsCleared = 0 AND IsVoided = 0"
            Case DisplayClrEnum.ClearedOnReconcile
                ' Reads _Reconcile, so this case and the next one need ReconcileMode to have
                ' assigned a reconcile first.
                ClrFilterString = "IsCleared = 1 AND IsVoided = 0 AND ReconcileID = " & _Reconcile.ReconcileID
            Case DisplayClrEnum.UnreconciledOrClearedOnReconcile
                ClrFilterString = "(IsCleared = 0 AND IsVoided = 0) OR (IsCleared = 1 AND IsVoided = 0 AND ReconcileID = " & _Reconcile.ReconcileID & ")"
            Case Else
                ClrFilterString = "UNKNOWN"
        End Select
    End Function

    Property DisplayPeriod() As DisplayPeriodEnum
        Get
            DisplayPeriod = _DisplayPeriod
        End Get
        Set(ByVal Val As DisplayPeriodEnum)
            _DisplayPeriod = Val
        End Set
    End Property
    ''' <summary>
    ''' Gives the period text that ends the view label after "for".
    ''' </summary>
    Private Function DisplayPeriodString() As String
        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today
                DisplayPeriodString = "Today"
            Case DisplayPeriodEnum.CurrentMonth
                DisplayPeriodString = "This Month"
            Case DisplayPeriodEnum.Last3Months
                DisplayPeriodString = "Last 3 Months"
            Case DisplayPeriodEnum.Last12Months
                DisplayPeriodString = "Last 12 Months"
            Case DisplayPeriodEnum.Forever
                DisplayPeriodString = "All Dates"
            Case Else
                DisplayPeriodString = "UNKNOWN"
        End Select
    End Function

    ''' <summary>
    ''' Builds a lower bound on DateWritten for each period. Forever gives no clause, so every date
    ''' passes. The date is put into the filter as text between single quotes.
    ''' </summary>
    Private Function PeriodFilterString() As String
        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today
                ' For Today the bound is midnight of the current date, for example DateWritten >=
                ' the start of today, so only transactions written today pass.
                PeriodFilterString = "DateWritten >= '" & Date.Today & "'"
            Case DisplayPeriodEnum.CurrentMonth
                PeriodFilterString = "DateWritten >= '" & GetCurrentMonth(Date.Today) & "'"
            Case DisplayPeriodEnum.Last3Months
                PeriodFilterString = "DateWritten >= '" & GetLast3Months(Date.Today) & "'"
            Case DisplayPeriodEnum.Last12Months
                PeriodFilterString = "DateWritten >= '" & GetLast12Months(Date.Today) & "'"
            Case DisplayPeriodEnum.Forever
                PeriodFilterString = ""
            Case Else
                PeriodFilterString = "UNKNOWN"
        End Select
    End Function

    Property DisplayType() As DisplayRegTypeEnum
        Get
            DisplayType = _DisplayType
        End Get
        Set(ByVal Val As DisplayRegTypeEnum)
            _DisplayType = Val
        End Set
    End Property
    ''' <summary>
    ''' Gives the type word for the view label.
    ''' </summary>
    Private Function DisplayTypeString() As String
        Select Case _DisplayType
            Case DisplayRegTypeEnum.Checks
                DisplayTypeString = "Checks"
            Case DisplayRegTypeEnum.Deposits
                DisplayTypeString = "Deposits"
            Case DisplayRegTypeEnum.Reconciles
                DisplayTypeString = "Reconciles"
            Case DisplayRegTypeEnum.ACHs
                DisplayTypeString = "ACHs"
            Case DisplayRegTypeEnum.Unprinted_Checks
                DisplayTypeString = "Unprinted Checks"
            Case Else
                DisplayTypeString = "UNKNOWN"
        End Select
    End Function
    ''' <summary>
    ''' Builds the TransactionType clause. Checks also match bank transfers, Deposits also match
    ''' cash drawer deposits, Unprinted Checks match checks only, and Reconciles gives no clause.
    ''' The enum values are joined in as numbers.
    ''' </summary>
    Private Function TypeFilterString() As String
        Select Case _DisplayType
            Case DisplayRegTypeEnum.Checks
                TypeFilterString = "(TransactionType = " & Transaction.TransactionType.Check & " OR TransactionType = " & Transaction.TransactionType.BankTransfer & ")"
            Case DisplayRegTypeEnum.Deposits
                TypeFilterString = "(TransactionType = " & Transaction.TransactionType.Deposit & " OR TransactionType = " & Transaction.TransactionType.CashDrawerDeposit & ")"
            Case DisplayRegTypeEnum.Reconciles
                TypeFilterString = ""
            Case DisplayRegTypeEnum.ACHs
                TypeFilterString = "TransactionType = " & Transaction.TransactionType.ACH
            Case DisplayRegTypeEnum.Unprinted_Checks
                TypeFilterString = "(TransactionType = " & Transaction.TransactionType.Check & ")"
            Case Else
                TypeFilterString = "UNKNOWN"
        End Select
    End Function

    ''' <summary>
    ''' Shows or hides buttons and menu items according to the signed-in user's permissions and the
    ''' site options. Start calls it before any data loads.
    ''' </summary>
    Private Sub SecurityDisplay()
        cmdReconcile.Visible = Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CheckReconcile)
        cmdRenumber.Visible = Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ChangeCheckNumber)
        ' Void is governed by the same ChangeCheckNumber permission as Renumber.
        cmdVoid.Visible = Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ChangeCheckNumber)
        ' The ACH view menu is removed only when all six ACH-related options are off or zero.
        ' Nothing in this file puts it back once it is removed.
        If Globals.GlobalSettings.UserOptions.ImportACHDeposits = False And Globals.GlobalSettings.UserOptions.DebitCardsEnabled = False And _
            Globals.GlobalSettings.UserOptions.KioskPhoneDepositFund = 0 And Globals.GlobalSettings.UserOptions.FeeAchFundID = 0 And _
            Globals.GlobalSettings.UserOptions.SettlementUseAchSettlements = False And _
            Globals.GlobalSettings.UserOptions.EmailFundID = 0 Then
            menuRegisterView.MenuItems.Remove(mnuACHs)
        End If
    End Sub

    ''' <summary>
    ''' Switches the register into reconciling against the given reconcile. It forces all users, all
    ''' dates, checks view and the "unreconciled or cleared on this reconcile" filter before
    ''' loading, so ClrFilterString can use the reconcile's ID.
    ''' </summary>
    Public Sub ReconcileMode(ByVal Reconcile As Reconcile)
        _ReconcileMode = True
        _Reconcile = Reconcile
        DisplayClr = DisplayClrEnum.UnreconciledOrClearedOnReconcile
        DisplayUser = DisplayUserEnum.AllUsers
        DisplayType = DisplayRegTypeEnum.Checks
        DisplayPeriod = DisplayPeriodEnum.Forever
        ' Hides the account chooser so the account cannot be changed during reconciling. The
        ' loaders still read its items and selection.
        cmbBankAccount.Visible = False

        ' True makes LoadChecks, LoadACHs and LoadDeposits take hash snapshots of their freshly
        ' loaded lists at the start of reconciling.
        LoadTransactions(True)
        gridChecks2.DisplayLayout.Bands(0).SortedColumns.Clear()
        ' Sorts the checks grid by CheckNumber. False is the descending argument, so the sort is
        ' ascending.
        gridChecks2.DisplayLayout.Bands(0).SortedColumns.Add(gridChecks2.DisplayLayout.Bands(0).Columns("CheckNumber"), False)
        lblImportStatement.Visible = Globals.GlobalSettings.UserOptions.ImportStatement

    End Sub

    ''' <summary>
    ''' Reads a bank statement file in the site's reconciliation format, as the service's statement
    ''' import does: the checks, ACHs and deposits it lists are marked cleared by the bank, and the
    ''' register shows them again.
    ''' </summary>
    Private Sub lblImportStatement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblImportStatement.Click
        ' Each case creates the importer for one format. Any other setting shows a message and
        ' leaves, so Statement is always assigned before it is used.
        Dim Statement As TFFileIOBase
        Select Case Globals.GlobalSettings.UserOptions.CurrentReconciliationImport
            Case TFFileIOBase.ReconcileImportFormats.UMB : Statement = New UMBReconcileImport
            Case TFFileIOBase.ReconcileImportFormats.FNB : Statement = New FNBAutoReconcileImport
            Case TFFileIOBase.ReconcileImportFormats.FirstSource : Statement = New FirstSourceAutoReconcileImport
            Case Else
                MsgBox("Choose the bank's reconciliation import format in the options first.")
                Exit Sub
        End Select
        Dim FileName As String = OpenFileDialogPath("Select the bank statement.", Globals.GlobalSettings.UserOptions.ReconciliationIMportPath, False)
        ' An empty name means the dialog was cancelled, so nothing is imported.
        If FileName = "" Then Exit Sub
        Statement.FileName = FileName
        ' Import returns an error text. Nothing or an empty string counts as success in the
        ' message below.
        Dim Errors As String = Statement.Import(TFFileIOBase.FileLockParameters.Lock)
        MsgBox(If(String.IsNullOrEmpty(Errors), "The statement has been imported.", "The statement was imported with errors:" & vbCrLf & Errors))
        ' Reloads all lists. Passing _ReconcileMode rebuilds the hash dictionaries only while
        ' reconciling.
        LoadTransactions(_ReconcileMode)
    End Sub

    ''' <summary>
    ''' Startup order matters: the account combo must be filled before LoadTransactions, because
    ''' every loader reads its items and selection.
    ''' </summary>
    Public Sub Start()
        SecurityDisplay()
        LoadBankAccounts()
        LoadTransactions()
    End Sub
    ''' <summary>
    ''' Normal load without hash snapshots.
    ''' </summary>
    Private Sub LoadTransactions()
        LoadTransactions(False)
    End Sub
    ''' <summary>
    ''' Reloads every list from the database, then refreshes the display and the balance.
    ''' LoadUnclearedChecks always gets False here, so the check hashes taken by LoadChecks are not
    ''' overwritten by the uncleared list.
    ''' </summary>
    Private Sub LoadTransactions(ByVal LoadTransHashes As Boolean)
        LoadChecks(LoadTransHashes)
        LoadACHs(LoadTransHashes)
        LoadDeposits(LoadTransHashes)
        LoadReconciles()
        LoadUnclearedChecks(False)
        UpdateDisplay()
        LoadTodayBalance()
        ' Sets the custom comparer for sorting on the check amount column. It is set again after
        ' each reload.
        gridChecks2.DisplayLayout.Bands(0).Columns("DisplayWriteAmount").SortComparer = New GridComparers.WriteAmountComparer
    End Sub
    ''' <summary>
    ''' Fills the account combo only when there is more than one bank account. With one account or
    ''' none, the combo stays empty and hidden, and the loaders fall back to their all-accounts
    ''' queries.
    ''' </summary>
    Private Sub LoadBankAccounts()
        Dim NewestItem As Infragistics.Win.ValueListItem
        Dim Accounts As BankAccountList = New BankAccountList
        Dim Account As BankAccount
        Dim Counter As Long
        ' Loads every bank account. The "0" is the argument this query form takes.
        Accounts.DBFind(BankAccountList.DBFindEnum.All, "0")
        cmbBankAccount.Items.Clear()
        If Accounts.Count > 1 Then
            cmbBankAccount.Visible = True
            Accounts.ActivateFilter("", "BankAccountName ASC")
            For Each Account In Accounts
                NewestItem = New Infragistics.Win.ValueListItem
                NewestItem.DisplayText = Account.AccountName
                NewestItem.DataValue = Account.BankAccountID
                cmbBankAccount.Items.Add(NewestItem)
                ' Counter is the item's position in the name-sorted list, so the account of the
                ' cash drawer becomes the initial selection. If no account matches, SelectedIndex
                ' is left unchanged.
                If Account.BankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID Then cmbBankAccount.SelectedIndex = Counter
                Counter = Counter + 1
            Next Account
        Else
            cmbBankAccount.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Shows the balance of the chosen account's primary account. The cash drawer's account is used
    ''' when the combo is not in use or nothing is selected.
    ''' </summary>
    Private Sub LoadTodayBalance()
        Dim BankAccountID As Integer = Globals.GlobalSettings.CashDrawer.BankAccountID
        If cmbBankAccount.Items.Count > 1 Then
            If cmbBankAccount.SelectedIndex >= 0 Then BankAccountID = cmbBankAccount.SelectedItem.DataValue
        End If
        ' Looks the account up in the global account list rather than in the combo, then refreshes
        ' its accounts so the balance is current.
        Dim BankAccount As BankAccount = Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, BankAccountID)
        BankAccount.LoadAccounts()
        lblRegisterBalance.Text = MoneyFormat(BankAccount.PrimaryAccount.Balance)
    End Sub
    ''' <summary>
    ''' Joins the type, period, clear and user clauses with AND, adding AND only when text is
    ''' already there and the next clause is non-empty. Example: Checks, Last 3 Months, Cleared, all
    ''' users gives "(TransactionType = a OR TransactionType = b) AND DateWritten &gt;= '…' AND
    ''' IsCleared = 1".
    ''' </summary>
    Private Sub Filter()
        Dim Filter As String = ""
        Dim Sort As String = ""

        Filter = Me.TypeFilterString
        If Filter.Trim.Length > 0 And Me.PeriodFilterString.Trim.Length > 0 Then Filter = Filter & " AND "
        Filter = Filter & Me.PeriodFilterString
        If Filter.Trim.Length > 0 And Me.ClrFilterString.Trim.Length > 0 Then Filter = Filter & " AND "
        Filter = Filter & Me.ClrFilterString
        If Filter.Trim.Length > 0 And Me.UserFilterString.Trim.Length > 0 Then Filter = Filter & " AND "
        Filter = Filter & Me.UserFilterString

        ' Only the list behind the current view gets the filter. Reconciles has no branch, so the
        ' reconcile list is never filtered here.
        If _DisplayType = DisplayRegTypeEnum.Checks Then
            Checks.ActivateFilter(Filter)
            Checks.FilterUpdateEnable()
        ElseIf _DisplayType = DisplayRegTypeEnum.Deposits Then
            Deposits.ActivateFilter(Filter)
            Deposits.FilterUpdateEnable()
        ElseIf _DisplayType = DisplayRegTypeEnum.ACHs Then
            _ACHs.ActivateFilter(Filter)
            _ACHs.FilterUpdateEnable()
        ElseIf _DisplayType = DisplayRegTypeEnum.Unprinted_Checks Then
            ' The unprinted view ignores the built clauses and always shows checks that are
            ' neither cleared nor voided.
            Filter = " IsCleared = 0  AND IsVoided = 0"
            UnPrintedChecks.ActivateFilter(Filter)
            UnPrintedChecks.FilterUpdateEnable()
        End If

        ' Reconciles and Unprinted Checks get fixed labels. Every other view is labelled from the
        ' four display strings.
        Select Case Me._DisplayType
            Case DisplayRegTypeEnum.Reconciles
                lblView.Text = "View: All Reconciles"
            Case DisplayRegTypeEnum.Unprinted_Checks
                lblView.Text = "View: All Unprinted Checks"
            Case Else
                lblView.Text = "View: " & DisplayUserString() & " " & DisplayClrString() & " " & DisplayTypeString() & " for " & DisplayPeriodString()
        End Select
    End Sub

    ''' <summary>
    ''' Builds a new check list from two queries against the same list, one run with True and one
    ''' with False. It uses the selected account when the combo has several accounts, otherwise the
    ''' all-accounts forms with "0".
    ''' </summary>
    Private Sub LoadChecks(ByVal LoadTransHashes As Boolean)
        Cursor.Current = Cursors.WaitCursor
        Checks = New TransactionList
        If cmbBankAccount.Items.Count > 1 Then
            Dim BankAccountID As Integer = Globals.GlobalSettings.CashDrawer.BankAccountID
            ' A combo with items but no selection falls back to the cash drawer's account.
            If cmbBankAccount.SelectedIndex >= 0 Then BankAccountID = cmbBankAccount.SelectedItem.DataValue
            Checks.DBFind(True, TransactionList.DBFindEnum.AllChecksByBankAccountID, BankAccountID)
            Checks.DBFind(False, TransactionList.DBFindEnum.RegisterChecks_RecUC, BankAccountID)
        Else
            Checks.DBFind(True, TransactionList.DBFindEnum.AllTransactions, "0")
            Checks.DBFind(False, TransactionList.DBFindEnum.RegisterChecks_RecUC, "0")
        End If
        If LoadTransHashes = True Then 'True = Reconcile Mode is starting
            _CheckHashes = Checks.BuildReconcileClearedTransHash
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Loads checks that are neither cleared nor voided into the list for the unprinted view,
    ''' restricted to the selected account only when the combo has several accounts.
    ''' </summary>
    Private Sub LoadUnclearedChecks(ByVal LoadTransHashes As Boolean)
        Cursor.Current = Cursors.WaitCursor
        UnPrintedChecks = New TransactionList
        If cmbBankAccount.Items.Count > 1 Then
            Dim BankAccountID As Integer = Globals.GlobalSettings.CashDrawer.BankAccountID
            If cmbBankAccount.SelectedIndex >= 0 Then BankAccountID = cmbBankAccount.SelectedItem.DataValue
            UnPrintedChecks.DBFindV2(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, BankAccountID, False, Nothing, Nothing)
        Else
            UnPrintedChecks.DBFindV2(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, Nothing, False, Nothing, Nothing)
        End If
        If LoadTransHashes = True Then 'True = Reconcile Mode is starting
            ' This would replace the check hashes taken by LoadChecks. LoadTransactions always
            ' passes False.
            _CheckHashes = UnPrintedChecks.BuildReconcileClearedTransHash
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Unlike the other loaders, ACHs are always queried by an account ID: the cash drawer's
    ''' account unless the combo has several accounts and a selection.
    ''' </summary>
    Private Sub LoadACHs(ByVal LoadTransHashes As Boolean)
        Dim BankAccountID As Integer = Globals.GlobalSettings.CashDrawer.BankAccountID
        Cursor.Current = Cursors.WaitCursor
        _ACHs = New TransactionList
        If cmbBankAccount.Items.Count > 1 Then
            If cmbBankAccount.SelectedIndex >= 0 Then BankAccountID = cmbBankAccount.SelectedItem.DataValue
        End If
        _ACHs.DBFind(True, TransactionList.DBFindEnum.ACHByBankAccountID, BankAccountID)
        If LoadTransHashes = True Then 'True = Reconcile Mode is starting
            _AchHashes = _ACHs.BuildReconcileClearedTransHash
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Loads deposits for the selected account, or all deposits with "0" when the combo has at most
    ''' one item.
    ''' </summary>
    Private Sub LoadDeposits(ByVal LoadTransHashes As Boolean)
        Cursor.Current = Cursors.WaitCursor
        Deposits = New TransactionList()
        If cmbBankAccount.Items.Count > 1 Then
            Dim BankAccountID As Integer = Globals.GlobalSettings.CashDrawer.BankAccountID
            If cmbBankAccount.SelectedIndex >= 0 Then BankAccountID = cmbBankAccount.SelectedItem.DataValue
            Deposits.DBFind(True, TransactionList.DBFindEnum.AllDepositsByBankAccountID, BankAccountID)
        Else
            Deposits.DBFind(True, TransactionList.DBFindEnum.AllDeposits, "0")
        End If
        If LoadTransHashes = True Then 'True = Reconcile Mode is starting
            _DepositHashes = Deposits.BuildReconcileClearedTransHash
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Loads reconciles for the selected account, or all reconciles when the combo has at most one
    ''' item. No hash snapshot is taken for reconciles.
    ''' </summary>
    Private Sub LoadReconciles()
        Cursor.Current = Cursors.WaitCursor
        Reconciles = New ReconcileList
        If cmbBankAccount.Items.Count > 1 Then
            Dim BankAccountID As Integer = Globals.GlobalSettings.CashDrawer.BankAccountID
            If cmbBankAccount.SelectedIndex >= 0 Then BankAccountID = cmbBankAccount.SelectedItem.DataValue
            Reconciles.DBFind(ReconcileList.DBFindEnum.AllByBankAccountID, 0, BankAccountID)
        Else
            Reconciles.DBFind(ReconcileList.DBFindEnum.All, 0, 0)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies Filter before binding, so each grid binds to a list that already has its filter
    ''' active. Each grid is wrapped in BeginUpdate and EndUpdate so it repaints once.
    ''' </summary>
    Private Sub BindGrids()
        Cursor.Current = Cursors.WaitCursor

        Filter()

        gridChecks2.BeginUpdate()
        gridChecks2.DataSource = Checks
        gridChecks2.DataBind()
        gridChecks2.EndUpdate()

        gridDeposits.BeginUpdate()
        gridDeposits.DataSource = Deposits
        gridDeposits.DataBind()
        gridDeposits.EndUpdate()

        gridReconciles.BeginUpdate()
        gridReconciles.DataSource = Reconciles
        gridReconciles.DataBind()
        gridReconciles.EndUpdate()

        gridACHs.BeginUpdate()
        gridACHs.DataSource = _ACHs
        gridACHs.DataBind()
        gridACHs.EndUpdate()

        gridUnPrintedChecks.BeginUpdate()
        gridUnPrintedChecks.DataSource = UnPrintedChecks
        gridUnPrintedChecks.DataBind()
        gridUnPrintedChecks.EndUpdate()

        ' The sorts are set after binding. ACHs and deposits are ascending by DatePosted, and
        ' reconciles are descending by ReconcileDate.
        gridACHs.DisplayLayout.Bands(0).SortedColumns.Clear()
        gridACHs.DisplayLayout.Bands(0).SortedColumns.Add("DatePosted", False)

        gridDeposits.DisplayLayout.Bands(0).SortedColumns.Clear()
        gridDeposits.DisplayLayout.Bands(0).SortedColumns.Add("DatePosted", False)

        gridReconciles.DisplayLayout.Bands(0).SortedColumns.Clear()
        gridReconciles.DisplayLayout.Bands(0).SortedColumns.Add("ReconcileDate", True)

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' In reconcile mode, pending check or deposit changes need an explicit Yes before closing. No
    ''' or Cancel keeps the screen open.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        If _ReconcileMode = True Then
            If Checks.IsDirty = True Or Deposits.IsDirty = True Then
                If MsgBox("You have unsaved changes for the reconciliation.  Closing now will lose all changes." & vbNewLine & vbNewLine & _
                          "Do you want to lose your updates?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If
        End If
        ' Closing goes through the parent form's screen stack, so the control must be hosted on a
        ' Form1 or the cast throws.
        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Each menu handler changes one display field, brings the matching grid to the front and lets
    ''' UpdateDisplay refresh the view.
    ''' </summary>
    Private Sub mnuAllChecks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAllChecks.Click
        gridChecks2.BringToFront()
        _DisplayType = DisplayRegTypeEnum.Checks
        UpdateDisplay()
    End Sub
    Private Sub mnuACHs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuACHs.Click
        gridACHs.BringToFront()
        _DisplayType = DisplayRegTypeEnum.ACHs
        UpdateDisplay()
    End Sub
    Private Sub mnuUnprintedCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnprintedChecks.Click
        gridACHs.BringToFront()
        _DisplayType = DisplayRegTypeEnum.ACHs
        UpdateDisplay()
    End Sub
    Private Sub mnuAllDeposits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAllDeposits.Click
        gridDeposits.BringToFront()
        _DisplayType = DisplayRegTypeEnum.Deposits
        UpdateDisplay()
    End Sub
    Private Sub mnuReconciles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReconciles.Click
        gridReconciles.BringToFront()
        _DisplayType = DisplayRegTypeEnum.Reconciles
        UpdateDisplay()
    End Sub
    ''' <summary>
    ''' Shows the unprinted view, whose filter and label are fixed in Filter whatever the other
    ''' settings are.
    ''' </summary>
    Private Sub mnuUnprintedChecks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnprintedChecks.Click
        gridUnPrintedChecks.BringToFront()
        _DisplayType = DisplayRegTypeEnum.Unprinted_Checks
        UpdateDisplay()
    End Sub
    ''' <summary>
    ''' Period handlers change only _DisplayPeriod. The type, clear and user settings stay as they
    ''' were.
    ''' </summary>
    Private Sub mnuDatesAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatesAll.Click
        _DisplayPeriod = DisplayPeriodEnum.Forever
        UpdateDisplay()
    End Sub
    Private Sub mnuDatesCurrentMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatesCurrentMonth.Click
        _DisplayPeriod = DisplayPeriodEnum.CurrentMonth
        UpdateDisplay()
    End Sub
    Private Sub mnuDatesLast12Months_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatesLast12Months.Click
        _DisplayPeriod = DisplayPeriodEnum.Last12Months
        UpdateDisplay()
    End Sub
    Private Sub mnuDatesLast3Months_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatesLast3Months.Click
        _DisplayPeriod = DisplayPeriodEnum.Last3Months
        UpdateDisplay()
    End Sub
    Private Sub mnuToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToday.Click
        _DisplayPeriod = DisplayPeriodEnum.Today
        UpdateDisplay()
    End Sub
    ''' <summary>
    ''' Removes the clear-state clause and blanks the clear-state word in the view label.
    ''' </summary>
    Private Sub mnuTransAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTransAll.Click
        _DisplayClr = DisplayClrEnum.All
        UpdateDisplay()
    End Sub
End Class
