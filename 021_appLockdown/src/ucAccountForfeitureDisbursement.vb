' Lists the forfeited account transactions for one chosen bank account and lets the operator
' either pay the ticked ones out as a single check from the forfeiture fund or hand them to a fix
' screen to be voided. Start fills the bank-account combo, loads rows, resets inputs and looks up
' the forfeiture fund; choosing an account reloads the grid through UpdateTransactions and
' BindGrid. Ticking rows, singly or all at once, keeps ParentTransactionIDsSelected and
' TotalAmount in step, and these two decide both the check amount and which transactions are
' voided. A save writes the check and stamps each matching transaction detail with the new
' transaction ID inside one database transaction, then reloads and resets, as the fix-screen
' events also do.
Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Globals

Public Class ucAccountForfeitureDisbursement
    Private Log4NetLog As New LogWrapper(Me.GetType())
    ''' <summary>
    ''' Running sum of the WriteAmount of every ticked row; it becomes the check amount on save and
    ''' is reset to 0 whenever the grid is reloaded for a new account or after a save.
    ''' </summary>
    Private TotalAmount As Long = 0
    ''' <summary>
    ''' Parent transaction IDs of the ticked rows; they are joined into an IN list for both the save
    ''' and the void lookups.
    ''' </summary>
    Dim ParentTransactionIDsSelected As New List(Of Integer)
    Dim Funds As New FinancialEntityList
    ''' <summary>
    ''' Stays Nothing when the configured forfeiture entity is not found, and cmdSave refuses to run
    ''' in that case.
    ''' </summary>
    Dim ForfeitureFund As FinancialEntity
    ''' <summary>
    ''' Set in BindGrid from the options; InitializeRow clears it as soon as one resident ID fails
    ''' to parse, so rows initialized after that get no numeric ID value.
    ''' </summary>
    Dim bUseNumIDColumn As Boolean = False
    ''' <summary>
    ''' Nothing until a bank account is picked in the combo; UpdateTransactions and ResetInputs skip
    ''' their account-dependent work while it is Nothing.
    ''' </summary>
    Dim _BankAccount As BankAccount

    Public Sub New()
        'Initialize Common
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fills the combo before loading rows, because rows and the suggested check number depend on
    ''' the selected bank account.
    ''' </summary>
    Public Sub Start()
        Try
            LoadBankAccounts()
            UpdateTransactions()
            ResetInputs()
            ' Looks up the forfeiture fund by the configured entity ID; only the first match is
            ' used.
            Funds.DBFind(True,
                         FinancialEntityList.DBFindEnum.EntityID,
                         GlobalSettings.UserOptions.ForfeitureEntityID)

            If Funds.Count > 0 Then
                ForfeitureFund = Funds(0)
            Else
                MsgBox("Account Forfeiture Fund Not Set")
            End If

            ' Sorts the formatted amount column with the CurrencyComparer field rather than the
            ' grid's default ordering.
            gridTransactions.DisplayLayout.Bands(0).Columns("DisplayWriteAmount").SortComparer = SortComparer

        Catch ex As Exception
            LogToLog4Net(ex.Message, EventLogType.Error, Log4NetLog)
        End Try
    End Sub

    Private Sub UpdateTransactions()
        Try
            ' With no bank account chosen yet there is nothing to list; picking one loads its rows.
            If _BankAccount Is Nothing Then Exit Try
            ' Loads every forfeited transaction for the fund entity, then narrows the list to the
            ' chosen bank account.
            Transactions.DBFind(True,
                                TransactionList.DBFindEnum.DBFind_ViewForfiedTransactions_AN,
                                GlobalSettings.UserOptions.ForfeitureEntityID)
            Transactions.ActivateFilter($"BankAccountID = {_BankAccount.BankAccountID}")

            BindGrid()
        Catch ex As Exception
            LogToLog4Net(ex.Message, EventLogType.Error, Log4NetLog)
            MsgBox("Unable to load forfeiture transactions: " & ex.Message, MsgBoxStyle.OkOnly, "Exception")
        End Try
        ' Runs even after a failed load, because the rebound rows start unticked; TotalAmount is
        ' not touched here, so callers reset it themselves.
        ParentTransactionIDsSelected.Clear()
    End Sub

    ''' <summary>
    ''' Each account goes into the combo with the BankAccount object itself as its DataValue, which
    ''' lets the selection handler cast Value straight back to a BankAccount.
    ''' </summary>
    Private Sub LoadBankAccounts()
        Dim Bank As BankAccount
        Dim UVLBank As ValueListItem
        Dim BankAcctList As New BankAccountList
        Dim counter As Long = 0

        BankAcctList.DBFind(BankAccountList.DBFindEnum.All, "0")

        cmbBankAccount.Items.Clear()
        cmbBankAccount.Visible = True

        ' Sorting by name before the loop keeps counter equal to each item's index in the combo,
        ' so the cash drawer's account is preselected at the right position.
        BankAcctList.ActivateFilter("", "BankAccountName ASC")

        For Each Bank In BankAcctList
            UVLBank = New ValueListItem
            UVLBank.DisplayText = Bank.AccountName
            UVLBank.DataValue = Bank
            cmbBankAccount.Items.Add(UVLBank)
            If GlobalSettings.CashDrawer.BankAccountID = Bank.BankAccountID Then
                cmbBankAccount.SelectedIndex = counter
            End If
            counter = counter + 1
        Next
    End Sub

    Private Sub BindGrid()
        gridTransactions.BeginUpdate()
        gridTransactions.DataSource = Transactions
        gridTransactions.DataBind()
        ' When resident IDs must be numeric, the integer column is shown instead, so it orders 9
        ' before 10 where the string column would not.
        bUseNumIDColumn = Not GlobalSettings.UserOptions.ResidentIDAllowNonnumeric
        If GlobalSettings.UserOptions.ResidentIDAllowNonnumeric Then
            gridTransactions.DisplayLayout.Bands(0).Groups(0).Columns("ResidentID").Hidden = False
            gridTransactions.DisplayLayout.Bands(0).Groups(0).Columns("ResidentIDNum").Hidden = True
        Else
            gridTransactions.DisplayLayout.Bands(0).Groups(0).Columns("ResidentID").Hidden = True
            gridTransactions.DisplayLayout.Bands(0).Groups(0).Columns("ResidentIDNum").Hidden = False
        End If
        gridTransactions.EndUpdate()
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Fills the unbound name, ID and Donated cells from the row's transaction and its primary
    ''' entity.
    ''' </summary>
    Private Sub gridTransactions_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        Dim Transaction As Transaction
        Dim FinEntity As FinancialEntity
        Dim ResidentIDNum As Integer

        Transaction = Transactions.Find(e.Row.Cells("TransactionID").Value)
        If Not Transaction Is Nothing Then
            FinEntity = Transaction.PrimaryEntity
            e.Row.Cells("ResidentName").Value = FinEntity.Name
            e.Row.Cells("ResidentID").Value = FinEntity.ResidentIDString
            If bUseNumIDColumn AndAlso Integer.TryParse(FinEntity.ResidentIDString, ResidentIDNum) Then
                e.Row.Cells("ResidentIDNum").Value = ResidentIDNum
            Else
                ' Once cleared, the flag stays off until the next BindGrid, so later rows keep an
                ' empty numeric ID.
                bUseNumIDColumn = False
            End If
            ' Donated is False only for a comment exactly equal to the paid-in-full text; any
            ' other comment marks the row True.
            e.Row.Cells("Donated").Value = IIf(Transaction.CommentOrig.Equals("ABANDONED ACCOUNT FORFEITURE : PAID IN FULL"), False, True)

        End If
    End Sub

    ''' <summary>
    ''' Handles every cell change, reading the edited cell's text as a boolean; text that CBool
    ''' cannot convert throws and is only logged. Example: ticking rows of 500 and 250 gives a total
    ''' of 750, and then unticking the 500 leaves 250.
    ''' </summary>
    Private Sub CellValueChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridTransactions.CellChange
        Try

            Dim WriteAmount As Long = e.Cell.Row.Cells("WriteAmount").Value
            Dim ParentTransactionID As Integer = e.Cell.Row.Cells("ParentTransactionID").Value

            If CBool(e.Cell.Text) Then
                ParentTransactionIDsSelected.Add(ParentTransactionID)
                TotalAmount += WriteAmount
                cmdVoid.Enabled = True
            Else
                ' Remove drops only the first matching ID, and the void button is disabled once
                ' the list is empty.
                ParentTransactionIDsSelected.Remove(ParentTransactionID)
                TotalAmount -= WriteAmount
                If ParentTransactionIDsSelected.Count < 1 Then
                    cmdVoid.Enabled = False
                End If
            End If
            UpdateDisplayAmount()
        Catch ex As Exception
            LogToLog4Net(ex.Message, EventLogType.Error, Log4NetLog)
        End Try
    End Sub

    Private Sub UpdateDisplayAmount()
        lblTotalAmount.Text = String.Format("Total Amount: {0}", MoneyFormat(TotalAmount))
    End Sub

    ''' <summary>
    ''' Suggests the next check number as the last one used for the account plus one, so a last
    ''' check of 1042 gives 1043; the selection itself is cleared by UpdateTransactions.
    ''' </summary>
    Private Sub ResetInputs()
        TotalAmount = 0
        UpdateDisplayAmount()
        If _BankAccount IsNot Nothing Then
            txtCheckNumber.Text = GlobalSettings.UserOptions.CheckNumberLast(_BankAccount.BankAccountID) + 1
        End If
        txtComment.Text = String.Empty
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim TransactionID As Integer
        Dim CheckNumber As Long
        Dim Comment As String = String.Empty
        Dim ContactInformation As Contact
        Dim ContactInfoList As ContactList

        ' Checks run in order: fund, check number, comment, contact details, then selection, each
        ' stopping the save with a message.
        If ForfeitureFund Is Nothing Then
            MsgBox("Account Forfeiture Fund Not Set")
            Exit Sub
        End If

        ' The check number must parse as an Integer; any text that does not parse stops the save.
        If Not Integer.TryParse(txtCheckNumber.Text, CheckNumber) OrElse
           String.IsNullOrEmpty(txtCheckNumber.Text) Then
            MsgBox("Missing Check Number")
            Exit Sub
        End If

        If txtComment.Text.Trim() = String.Empty Then
            MsgBox("Enter a Comment")
            Exit Sub
        Else
            Comment = txtComment.Text.Trim
        End If

        'get contact info for check disbursement
        ContactInfoList = New ContactList
        ' A fund contact is required only when both funds-in-institution and check-address
        ' printing are on; otherwise the check carries no contact.
        If GlobalSettings.UserOptions.IncludeFundsInInstitution AndAlso
                GlobalSettings.UserOptions.CheckPrintAddress Then
            ContactInfoList.DBFind(ContactList.DBFindEnum.ByEntityID,
                                   ForfeitureFund.EntityID)
            If ContactInfoList.Count > 0 Then
                ContactInformation = ContactInfoList(0)
            Else
                MsgBox("Set contact information in fund details")
                Exit Sub
            End If
        Else
            ContactInformation = Nothing
        End If

        If (ParentTransactionIDsSelected.Count < 1) Then
            MsgBox("Select one or more forfeitures")
            Exit Sub
        End If

        ' Create disbursement transaction
        Try
            ' Everything from the check write through printing runs inside one database
            ' transaction, so any exception rolls all of it back.
            GlobalSettings.Database.JoinTransaction()

            Dim PayToOrg As String = String.Empty
            Dim BusinessStreet As String = String.Empty
            Dim BusinessCity As String = String.Empty
            Dim BusinessState As String = String.Empty
            Dim BusinessZIP As String = String.Empty

            ' A contact exists only when both options are on, so in that case the check gets both
            ' the contact's address and its display name; otherwise the address stays empty and
            ' the fund's own pay-to name is used.
            If GlobalSettings.UserOptions.CheckPrintAddress AndAlso Not IsNothing(ContactInformation) Then
                BusinessStreet = ContactInformation.BusinessStreet
                BusinessCity = ContactInformation.BusinessCity
                BusinessState = ContactInformation.BusinessState
                BusinessZIP = ContactInformation.BusinessZIP
            End If

            If GlobalSettings.UserOptions.IncludeFundsInInstitution AndAlso Not IsNothing(ContactInformation) Then
                PayToOrg = ContactInformation.DisplayName
            Else
                PayToOrg = ForfeitureFund.CheckPayTo
            End If

            ' Writes one check for the whole TotalAmount against the chosen bank account and
            ' returns the new transaction's ID.
            TransactionID = ForfeitureFund.CheckDisbursement(GlobalSettings.Database,
                                                               Nothing,
                                                               PayToOrg,
                                                               CheckNumber,
                                                               TotalAmount,
                                                               Comment,
                                                               False,
                                                               True,
                                                               DateTime.Now,
                                                               DateTime.Now,
                                                               "", 0, 0,
                                                               _BankAccount.BankAccountID,
                                                               False,
                                                               False,
                                                               BusinessStreet,
                                                               BusinessCity,
                                                               BusinessState,
                                                               BusinessZIP,
                                                               "",
                                                               "",
                                                               "",
                                                               "",
                                                               False,
                                                               Transaction.CheckTypes.AccountForfeitureCheck)

            'with the new trans id, update the transaction details table
            Dim TransList As New TransactionList

            ' The IDs become an IN list such as (12,15) covering the transactions under each
            ' selected parent.
            TransList.DBFind(True, TransactionList.DBFindEnum.TransactionsByParentTransactionIDList, "(" + String.Join(",", ParentTransactionIDsSelected) + ")")

            ' Keeps only rows whose secondary entity is the forfeiture fund, so only those details
            ' are stamped with the check.
            TransList.ActivateFilter(String.Format("SecEntityID = {0}", ForfeitureFund.EntityID), "")

            Dim TranDetailList As New TransactionDetailList
            TranDetailList.DBFind(TransList, TransactionDetailList.DBFindListEnum.ByTransactionID)

            Dim TransDetail As TransactionDetail = New TransactionDetail
            Dim SelectedTransaction As Transaction

            For Each SelectedTransaction In TransList
                ' Each stamped detail then points at the disbursement; a transaction without a
                ' detail throws here and rolls back the whole save.
                TransDetail = TranDetailList.Find(TransactionDetailList.FindEnum.ByTransactionID,
                                                  SelectedTransaction.TransactionID)

                TransDetail.DisburseTransactionID = TransactionID
                TransDetail.DBUpdate(Nothing)
            Next

            ' Printing happens before the commit, so a printing failure also undoes the check.
            If chkPrintCheck.Checked Then
                PrintCheck(ViewPrintEnum.Print, TransactionID, GlobalSettings.UserOptions.PrintDuplicateCheck, True,
                           True)
                PrintReceipt(ViewPrintEnum.Print, TransactionID, False, False)
            End If
            GlobalSettings.Database.CommitTransaction()

            ' After the commit the grid is reloaded, so paid forfeitures that no longer match the
            ' view drop out and the selection is cleared.
            UpdateTransactions()
            ResetInputs()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly,
                   "Exception")
            LogToLog4Net(ex.Message, EventLogType.Error, Log4NetLog)
            GlobalSettings.Database.RollbackTransaction()
        End Try
    End Sub

    Private Sub cmdVoid_Click(sender As Object, e As EventArgs) Handles cmdVoid.Click
        If (ParentTransactionIDsSelected.Count < 1) Then
            MsgBox("Select one or more forfeitures")
            Exit Sub
        End If

        ' Only an explicit Yes goes on; No and Cancel both leave the selection untouched.
        If MsgBox("Void the selected forfeitures and return the funds to resident accounts?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Try
            Dim NewTransactionID As Long = 0
            Dim TransList As New TransactionList

            ' The selected IDs are looked up here as transaction IDs, not as parent IDs as in the
            ' save.
            TransList.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, "(" + String.Join(",", ParentTransactionIDsSelected) + ")")

            ' One transaction opens the single-transaction fix screen and several open the list
            ' version; storing it in _FixScreen wires up the handlers below.
            If TransList.Count = 1 Then
                Me._FixScreen = CType(ParentForm, Form1).ShowFixTransactionScreen(TransList.Item(0))
            ElseIf TransList.Count > 1 Then
                Me._FixScreen = CType(ParentForm, Form1).ShowFixTransactionsScreen(TransList)
            Else
                MsgBox("There are no fixable transactions selected.")
            End If
        Catch ex As Exception
            LogToLog4Net(ex.Message, EventLogType.Error, Log4NetLog)
            GlobalSettings.Database.RollbackTransaction()
        End Try

    End Sub

    ''' <summary>
    ''' When the fix screen reports its changes, the grid and inputs are refreshed so voided rows
    ''' and stale totals disappear.
    ''' </summary>
    Private Sub TransactionsFixed(ByVal TransactionList As TransactionList) Handles _FixScreen.TransactionsFixed
        UpdateTransactions()
        ResetInputs()
    End Sub

    Private Sub TransactionFixed(ByVal Transaction As Transaction) Handles _FixScreen.TransactionFixed
        UpdateTransactions()
        ResetInputs()
    End Sub

    ''' <summary>
    ''' Rebuilds the total from scratch instead of adjusting it: ticking all of three rows worth
    ''' 100, 200 and 300 gives 600, and unticking all gives 0 with an empty selection.
    ''' </summary>
    Private Sub chkIncludeAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncludeAll.CheckedChanged
        Dim CheckedValue As String = chkIncludeAll.Checked.ToString
        Dim RowCount As Integer = gridTransactions.Rows.Count
        Dim WriteAmount As Long = 0
        Dim ParentTransactionID As Integer = 0

        TotalAmount = 0
        For i As Integer = 0 To RowCount - 1
            gridTransactions.Rows(i).Cells("Include").SetValue(CheckedValue, False)
            If chkIncludeAll.Checked Then
                WriteAmount = gridTransactions.Rows(i).Cells("WriteAmount").Value
                TotalAmount += WriteAmount

                ParentTransactionID = gridTransactions.Rows(i).Cells("ParentTransactionID").Value

                ' The Contains check keeps IDs already ticked by hand from being added twice.
                If Not ParentTransactionIDsSelected.Contains(ParentTransactionID) Then
                    ParentTransactionIDsSelected.Add(ParentTransactionID)
                End If

            End If
        Next

        If Not chkIncludeAll.Checked Then
            ParentTransactionIDsSelected.Clear()
        End If

        cmdVoid.Enabled = chkIncludeAll.Checked
        UpdateDisplayAmount()
    End Sub

    Private Sub cmbBankAccount_SelectionChanged(sender As Object, e As EventArgs) Handles cmbBankAccount.SelectionChanged
        Try
            ' Casting back works because LoadBankAccounts stored each BankAccount as its item's
            ' DataValue; the check number, rows, total and selection are then all reset for the
            ' new account.
            _BankAccount = CType(cmbBankAccount.Value, BankAccount)
            txtCheckNumber.Text = GlobalSettings.UserOptions.CheckNumberLast(_BankAccount.BankAccountID) + 1
            UpdateTransactions()
            TotalAmount = 0
            ParentTransactionIDsSelected.Clear()
            UpdateDisplayAmount()
        Catch ex As Exception
            LogToLog4Net(ex.Message, EventLogType.Error, Log4NetLog)
            GlobalSettings.Database.RollbackTransaction()
        End Try
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses attach to whichever fix screen cmdVoid_Click
    ''' assigns.
    ''' </summary>
    Private WithEvents _FixScreen As ucFixTransaction
    ''' <summary>
    ''' Comparer given to the amount column in Start.
    ''' </summary>
    Dim SortComparer As CurrencyComparer = New CurrencyComparer()

End Class
