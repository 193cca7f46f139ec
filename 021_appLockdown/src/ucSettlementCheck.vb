''' <summary>
''' Builds and posts a settlement that moves resident balances from one bank account to another,
''' either as a printed check or as an ACH settlement. Start finds the destination fund and fills
''' the From combo, which arms the one-shot timLoad timer; its Tick fills the To combo and then
''' calls LoadSettlements. LoadSettlements fills two Hashtables keyed by EntityID, _dctBalances with
''' three dollar amounts per entity and _dctInclude with its selected flag, then rebinds gridFunds,
''' whose row and cell events read and write those same tables. cmdSave_Click checks the entered
''' amounts against live balances, calls CreateSettlement with _dctBalances, prints, and restarts
''' the timer to reload.
''' </summary>
Public Class ucSettlementCheck


#Region "- Class Variables -"
    ''' <summary>
    ''' Entities shown in gridFunds; LoadSettlements clears and refills it, and BindGrids binds a
    ''' snapshot list taken from it.
    ''' </summary>
    Private _Entities As New libLockdown.FinancialEntityList
    ''' <summary>
    ''' Destination fund chosen in Start, either the ACH fund or the sweep entity depending on the
    ''' options; cmdSave_Click calls CreateSettlement on it and also passes it as the target. It
    ''' stays Nothing if Start found no fund.
    ''' </summary>
    Private _SweepFund As libLockdown.FinancialEntity
    ''' <summary>
    ''' EntityID to an ArrayList of three dollar amounts: index 0 is the primary account, 1 is
    ''' Savings1 and 2 is Savings2. Only entities with a nonzero amount get an entry, and
    ''' InitializeRow hides rows that have none. The whole table is passed to CreateSettlement.
    ''' </summary>
    Private _dctBalances As New Hashtable
    ''' <summary>
    ''' EntityID to include flag. It is seeded from chkSelectAll on load and later overwritten with
    ''' the Include cell's text in CellChange, which is why readers convert it with CBool.
    ''' </summary>
    Private _dctInclude As New Hashtable
    Private _ToBankAccount As libLockdown.BankAccount
    Private _FromBankAccount As libLockdown.BankAccount

    ''' <summary>
    ''' Declared without As, so it is an Object. It is True only while BindGrids rebinds, so that
    ''' CellChange ignores the cell events that binding raises.
    ''' </summary>
    Private _BindInProgress = False
    ''' <summary>
    ''' Set to False in Start when its column is hidden; InitializeRow then forces that column's
    ''' amounts to zero in both the grid and _dctBalances.
    ''' </summary>
    Private Savings1Enabled As Boolean = True
    Private Savings2Enabled As Boolean = True


#End Region


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' One-shot deferral: the Tick handler disables the timer, so each Start gives exactly one
    ''' reload of the To combo and the grid about 50 ms later, after the current event has finished.
    ''' </summary>
    Private WithEvents timLoad As New Timer


    Public Sub Start()
        ' Disabled first so that setting the interval doesn't run it. It is only started from
        ' LoadFromBankAccounts, from the From combo handler and after a save.
        timLoad.Enabled = False
        timLoad.Interval = 50

        'Determine where account will be swept to at day end
        Dim Entities As New libLockdown.FinancialEntityList

        ' ACH and sweep modes read different option IDs for the same role, the fund the money
        ' settles into.
        If libLockdown.Globals.GlobalSettings.UserOptions.SettlementUseAchSettlements Then
            'ACH entity
            Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, libLockdown.Globals.GlobalSettings.UserOptions.SettlementAchFundIdDefault)
        Else
            'Sweep entity
            Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, libLockdown.Globals.GlobalSettings.UserOptions.SweepEntityID)
        End If

        ' Without a fund nothing else in Start runs: the combos stay empty, no timer is started
        ' and _SweepFund stays Nothing.
        If Entities.Count < 1 Then
            'No ACH/Sweep fund
            'This will need to be selected in options first time through.  
            'It doesn't need to be set again after.
            If libLockdown.Globals.GlobalSettings.UserOptions.SettlementUseAchSettlements Then
                MsgBox("The ACH settlement fund will need to be selected in the options first.  This is only required once.")
            Else
                MsgBox("The sweep fund will need to be selected in the options first.  This is only required once.")
            End If
        Else
            'Load a check writing screen
            _SweepFund = Entities(0)
            ' Facilities numbered above 1 put their own name on the check; otherwise the site name
            ' is used.
            If libLockdown.Globals.GlobalSettings.CurrentFacility.FacilityID > 1 Then
                UcCheck1.lblSiteName.Text = libLockdown.Globals.GlobalSettings.CurrentFacility.Name
            Else
                UcCheck1.lblSiteName.Text = libLockdown.Globals.GlobalSettings.Site.Name
            End If
            UcCheck1.PrintCheck = True
            ' When the cash drawer and the savings cash drawer share a bank account there is no
            ' separate Savings2 money, so that column is hidden and zeroed.
            If libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID = libLockdown.Globals.GlobalSettings.SavingsCashDrawer.BankAccountID Then
                'No separate savings account, hide the second savings column
                Savings2Enabled = False
                Me.gridFunds.DisplayLayout.Bands(0).Columns("Savings2").Hidden = True
            End If
            If Not libLockdown.Globals.GlobalSettings.UserOptions.SavingsAccountsEnabled Then
                Savings1Enabled = False
                Me.gridFunds.DisplayLayout.Bands(0).Columns("Savings1").Hidden = True
            End If
            ' In ACH mode no check is written, so the check panel is hidden and the ACH comment is
            ' shown. With automatic ACH settlements Save is disabled, and cmdSave_Click also does
            ' nothing in that mode.
            If libLockdown.Globals.GlobalSettings.UserOptions.SettlementUseAchSettlements Then
                UcCheck1.Visible = False
                lblAchComment.Visible = True
                txtAchComment.Visible = True
                If libLockdown.Globals.GlobalSettings.UserOptions.SettlementUseAutomaticAchSettlements Then
                    Me.cmdSave.Enabled = False
                End If
            End If
            ' Fills the From combo and starts timLoad, so the To list and the grid load on the
            ' next tick.
            LoadFromBankAccounts()
        End If
    End Sub


    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dim objGlobals As New TFGlobals

        objGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim DepositList As New libLockdown.FinancialEntityList
        Dim Entity As libLockdown.FinancialEntity
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim Success As Boolean = False
        Dim SettlementID As Int64 = 0
        Dim TakeMoneyFlag As Boolean = False
        ' - ACH hook -
        If Not libLockdown.Globals.GlobalSettings.UserOptions.SettlementUseAutomaticAchSettlements Then
            ' Fills DepositList, passed ByRef, with the included entities. It returns False, after
            ' showing its own message, when the total is zero or any entity lacks funds.
            Success = BalanceVerificationBeforeSettlement(DepositList)
            If Success Then
                Dim DepositTransactionList As New libLockdown.TransactionList
                ' An empty list means no row was included.
                If DepositList.Count > 0 Then
                    'ValidForm requires a value for check number.  For ACH we will receive a NULL.  Need to change this to zero for ACH.
                    Dim settlementType As libLockdown.Transaction.SettlementTypeEnum
                    Dim checkNumber As Integer
                    If libLockdown.Globals.GlobalSettings.UserOptions.SettlementUseAchSettlements Then
                        settlementType = libLockdown.Transaction.SettlementTypeEnum.Ach
                        checkNumber = 0
                    Else
                        settlementType = libLockdown.Transaction.SettlementTypeEnum.Check
                        checkNumber = UcCheck1.CheckNumber
                    End If
                    ' OrElse short-circuits, so ValidForm runs only for check settlements and gets
                    ' the From account's ID; ACH settlements always pass.
                    If settlementType = libLockdown.Transaction.SettlementTypeEnum.Ach OrElse (UcCheck1.ValidForm(_FromBankAccount.BankAccountID)) Then
                        Try
                            ShowWaitBox("Processing Settlement...")

                            ' The amounts come from _dctBalances rather than from DepositList, and
                            ' both bank IDs are read from the combos' selected items.
                            SettlementID = _SweepFund.CreateSettlement(DepositList, _SweepFund, _dctBalances, UcCheck1.Comment, UcCheck1.PayTo, cmbFromBankAccount.SelectedItem.DataValue.BankAccountID, "", "", cmbToBankAccount.SelectedItem.DataValue.BankAccountID,
                                                                       checkNumber, settlementType)
                            ' Looks up the transactions created for the new settlement to get the
                            ' check's transaction ID; only the first one is printed.
                            DepositTransactionList.DBFind(True, libLockdown.TransactionList.DBFindEnum.FindBySettlementID, SettlementID)
                            If settlementType = libLockdown.Transaction.SettlementTypeEnum.Check AndAlso DepositTransactionList.Count > 0 AndAlso UcCheck1.PrintCheck Then
                                modPrinting.PrintCheck(modPrinting.ViewPrintEnum.Print, DepositTransactionList(0).TransactionID, False, False, False)
                            End If
                            modReports.RunSettlementReport(modPrinting.ViewPrintEnum.Print, SettlementID)

                            ' The form is cleared and the timer restarted, so the To list and the
                            ' grid reload with the balances left after the settlement.
                            UcCheck1.ResetForm()
                            UcCheck1.Comment = ""
                            timLoad.Start()
                        Catch ex As Exception
                            ' Any failure in creating the settlement, looking up its transactions
                            ' or printing is shown as a message; CloseWait runs in Finally either
                            ' way.
                            MsgBox(ex.Message, MsgBoxStyle.Information, "Settlements")
                        Finally
                            CloseWait()
                        End Try
                    End If
                Else
                    MsgBox("Please select one or more funds before saving.", MsgBoxStyle.Exclamation, "Nothing selected")
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' From combo handler: existing amounts and include flags are discarded because they were
    ''' computed for the old From account, and the check's bank account and next check number follow
    ''' the new selection. The grid itself is reloaded later by timLoad.
    ''' </summary>
    Public Sub cmbBankAccount_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFromBankAccount.SelectionChangeCommitted
        Try
            cmbFromBankAccount.CloseUp()
            Cursor.Current = Cursors.WaitCursor
            Me.gridFunds.Enabled = False
            _dctBalances.Clear()
            _dctInclude.Clear()
            ' Assigned before the SelectedIndex check, while _FromBankAccount is only updated when
            ' an item is actually selected.
            UcCheck1.BankAccount = cmbFromBankAccount.SelectedItem.DataValue
            UcCheck1.AssignCheckNumber()
            If cmbFromBankAccount.SelectedIndex > -1 Then
                _FromBankAccount = cmbFromBankAccount.SelectedItem.DataValue
            End If

        Finally
            Cursor.Current = Cursors.Arrow
            Me.gridFunds.Enabled = True
        End Try
        ' Started after Finally has re-enabled the grid; the Tick rebuilds the To combo, which
        ' excludes the new From account, and then the settlements.
        timLoad.Start()

    End Sub


    ''' <summary>
    ''' The To list doesn't depend on the To choice, so the grid is reloaded at once without going
    ''' through the timer.
    ''' </summary>
    Public Sub cmbToBankAccount_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbToBankAccount.SelectionChangeCommitted

        If cmbToBankAccount.SelectedIndex > -1 Then
            _ToBankAccount = cmbToBankAccount.SelectedItem.DataValue
        End If
        _dctBalances.Clear()
        _dctInclude.Clear()

        LoadSettlements()
    End Sub


    Private Sub BindGrids()
        Dim fil As New libLockdown.FinancialEntityList
        _BindInProgress = True

        ' Binding an empty list first clears the grid's rows and selection before the real data is
        ' bound.
        gridFunds.Selected.Rows.Clear()
        gridFunds.BeginUpdate()
        gridFunds.DataSource = fil
        gridFunds.DataBind()
        gridFunds.EndUpdate()

        gridFunds.BeginUpdate()
        ' Binds a LINQ snapshot List of _Entities. InitializeRow fires for each row during
        ' DataBind and fills its cells from the two tables.
        gridFunds.DataSource = (From c As libLockdown.FinancialEntity In _Entities Select c).ToList
        gridFunds.DataBind()
        gridFunds.EndUpdate()

        If gridFunds.Rows.Count > 0 Then
            gridFunds.ActiveRowScrollRegion.Scroll(Infragistics.Win.UltraWinGrid.RowScrollAction.Top)
            gridFunds.ActiveRowScrollRegion.Scrollbar = Infragistics.Win.UltraWinGrid.Scrollbar.ShowIfNeeded
        End If

        _BindInProgress = False
    End Sub

    ''' <summary>
    ''' Fires as the user edits any cell. It copies the row's current text into both tables and
    ''' refreshes the total.
    ''' </summary>
    Private Sub gridFunds_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridFunds.CellChange
        If _BindInProgress = False Then
            ' Stores the Include cell's text, a string, not a Boolean; DisplaySweepAmount and
            ' BalanceVerificationBeforeSettlement convert it with CBool.
            _dctInclude(CLng(e.Cell.Row.Cells("EntityID").Value)) = e.Cell.Row.Cells("Include").Text

            'Weird event firing when binding events.
            If IsNumeric(e.Cell.Row.Cells("Balance").Text) = True AndAlso IsNumeric(e.Cell.Row.Cells("Savings1").Text) = True AndAlso IsNumeric(e.Cell.Row.Cells("Savings2").Text) = True Then
                ' Writes into the ArrayList already held in _dctBalances, so DisplaySweepAmount
                ' and CreateSettlement see the change without the entry being added again.
                CType(_dctBalances(CLng(e.Cell.Row.Cells("EntityID").Value)), ArrayList)(0) = e.Cell.Row.Cells("Balance").Text
                CType(_dctBalances(CLng(e.Cell.Row.Cells("EntityID").Value)), ArrayList)(1) = e.Cell.Row.Cells("Savings1").Text
                CType(_dctBalances(CLng(e.Cell.Row.Cells("EntityID").Value)), ArrayList)(2) = e.Cell.Row.Cells("Savings2").Text
            End If
            DisplaySweepAmount()
        End If

    End Sub

    ''' <summary>
    ''' Refuses to commit a non-numeric value in the three amount columns, so the cell keeps its
    ''' previous value; other columns pass through unchanged.
    ''' </summary>
    Private Sub gridFunds_BeforeCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles gridFunds.BeforeCellUpdate
        Select Case e.Cell.Column.Key
            Case "Balance"
                If Not IsNumeric(e.NewValue) Then
                    e.Cell.CancelUpdate()
                    e.Cancel = True
                End If
            Case "Savings1"
                If Not IsNumeric(e.NewValue) Then
                    e.Cell.CancelUpdate()
                    e.Cancel = True
                End If
            Case "Savings2"
                If Not IsNumeric(e.NewValue) Then
                    e.Cell.CancelUpdate()
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Touches only visible rows, since hidden rows have no balance entry. It also copies each
    ''' row's amount cells into _dctBalances, which picks up any edits.
    ''' </summary>
    Private Sub chkSelectAll_CheckChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        For Each Row In gridFunds.Rows
            If Row.Hidden = False Then
                _dctInclude(CLng(Row.Cells("EntityID").Value)) = chkSelectAll.Checked
                CType(_dctBalances(CLng(Row.Cells("EntityID").Value)), ArrayList)(0) = Row.Cells("Balance").Text
                CType(_dctBalances(CLng(Row.Cells("EntityID").Value)), ArrayList)(1) = Row.Cells("Savings1").Text
                CType(_dctBalances(CLng(Row.Cells("EntityID").Value)), ArrayList)(2) = Row.Cells("Savings2").Text
                Row.Cells("Include").Value = chkSelectAll.Checked
            End If
        Next
        DisplaySweepAmount()
    End Sub


    ''' <summary>
    ''' Runs for each row when data is bound. Later re-initialisations are ignored, so values
    ''' already in the cells are not replaced by the stored amounts.
    ''' </summary>
    Private Sub gridFunds_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridFunds.InitializeRow
        Dim ArrBalances As ArrayList

        If e.ReInitialize = False Then
            ArrBalances = CType(_dctBalances(CLng(e.Row.Cells("EntityID").Value)), ArrayList)
            ' Entities with no entry in _dctBalances, meaning all their amounts were zero, stay
            ' hidden.
            If ArrBalances Is Nothing Then
                e.Row.Hidden = True
            Else
                e.Row.Hidden = False
                e.Row.Cells("Balance").Value = ArrBalances(0)

                If Savings1Enabled Then
                    e.Row.Cells("Savings1").Value = ArrBalances(1)
                Else
                    ' A disabled savings column is zeroed in both the cell and the stored array,
                    ' so it adds nothing to the total or to the settlement.
                    e.Row.Cells("Savings1").Value = 0
                    ArrBalances(1) = 0
                End If

                If Savings2Enabled Then
                    e.Row.Cells("Savings2").Value = ArrBalances(2)
                Else
                    e.Row.Cells("Savings2").Value = 0
                    ArrBalances(2) = 0
                End If

                e.Row.Cells("Include").Value = _dctInclude.Item(CLng(e.Row.Cells("EntityID").Value))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns True only when the included total is positive and no included entity's entered
    ''' amount exceeds what it holds at the From bank. Amounts are compared in cents, so 25.50
    ''' entered becomes 2550 and fails against a primary balance of 2000. It stops at the first
    ''' entity that fails and names it in the message.
    ''' </summary>
    Private Function BalanceVerificationBeforeSettlement(ByRef SettlementEntities As libLockdown.FinancialEntityList) As Boolean
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim Entity As libLockdown.FinancialEntity
        Dim AmountEntered As Int64
        Dim didMsgVisible As Boolean = False
        Dim arrFinancARD As ArrayList
        Dim savingsAcctList As libLockdown.AccountList
        Dim savingsAcct As libLockdown.Account
        Dim savingsIndex As Integer

        'loop through all rows in grid, building array of entered amounts
        '   check to see if amount entered is greater than the available balance
        '       if amount is greater than available balance return false balance verification failed
        '       if amount is less than or equal to the balance add entity to entity list
        AmountEntered = DisplaySweepAmount()

        ' Also catches the case where nothing is included, since DisplaySweepAmount sums only
        ' included rows.
        If AmountEntered <= 0 Then
            MsgBox("Settlements amounts must be greater than zero.", MsgBoxStyle.Exclamation, "Zero Settlement")
            didMsgVisible = True
        End If

        If didMsgVisible = False Then
            For Each Row In gridFunds.Rows
                If CBool(_dctInclude.Item(CLng(Row.Cells("EntityID").Value))) Then
                    'Get list of amounts for array
                    arrFinancARD = CType(_dctBalances(CLng(Row.Cells("EntityID").Value)), ArrayList)
                    savingsIndex = 0
                    ' Each included entity is loaded into the caller's list, and Find then gets
                    ' its object for the balance checks.
                    SettlementEntities.DBFind(False, libLockdown.FinancialEntityList.DBFindEnum.EntityID, Row.Cells("EntityID").Value)
                    Entity = SettlementEntities.Find(Row.Cells("EntityID").Value)
                    ' Zero amounts are skipped; only positive amounts are checked against the
                    ' primary balance held at the From bank.
                    If CLng(arrFinancARD(0) * 100) > 0 Then
                        If (CLng(arrFinancARD(0) * 100) > Entity.GetPrimaryAccountBalance(_FromBankAccount.BankAccountID)) Then
                            didMsgVisible = True
                        End If
                    End If

                    'Get all savings
                    savingsAcctList = Entity.GetAllResidentSavingsAccounts(False)
                    ' Only savings accounts at the From bank are checked. SubAccountKey 2 maps to
                    ' Savings1 and every other key to Savings2, the same mapping LoadSettlements
                    ' uses to build the columns.
                    For Each savingsAcct In savingsAcctList
                        If savingsAcct.BankAccountID = _FromBankAccount.BankAccountID Then
                            If savingsAcct.SubAccountKey = 2 Then  'Saving1
                                savingsIndex = 1
                            Else  'Saving2
                                savingsIndex = 2
                            End If
                            If CLng(arrFinancARD(savingsIndex) * 100) > 0 Then
                                If (CLng(arrFinancARD(savingsIndex) * 100) > savingsAcct.Balance) Then
                                    didMsgVisible = True
                                End If
                            End If
                        End If
                    Next
                    ' Once set, didMsgVisible is never cleared, so the loop ends at the first
                    ' entity that fails.
                    If didMsgVisible = True Then
                        MsgBox(Entity.DisplayName & " does not have enough funds to complete this transaction.", MsgBoxStyle.Exclamation, "Insufficient Funds")
                        Exit For
                    End If
                End If
            Next
        End If


        Return Not didMsgVisible
    End Function


    ''' <summary>
    ''' Fills the To combo with every bank account other than the From account that holds the
    ''' primary or savings account of at least one group 2 or 4 entity from the list found for the
    ''' From account. A previous _ToBankAccount stays selected if it is still listed; otherwise the
    ''' first item is selected.
    ''' </summary>
    Private Sub LoadToBankAccounts()
        Dim itmItem As Infragistics.Win.ValueListItem
        Dim intSelectedIndex As Integer = 0
        Dim BankAccount As libLockdown.BankAccount

        Dim cashList As New libLockdown.CashDrawerList
        Dim bacList As New libLockdown.BankAccountList

        cmbToBankAccount.Items.Clear()

        cashList.DBFind(libLockdown.CashDrawerList.DBFindEnum.ByID, libLockdown.Globals.GlobalSettings.UserOptions.SavingsCashDrawerID)

        Dim list As New libLockdown.FinancialEntityList
        list.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ByPrimaryBankIDs, _FromBankAccount.BankAccountID, False)

        For Each BankAccount In libLockdown.Globals.GlobalSettings.BankAccountsAll
            ' The filter is reapplied on each pass against the same loaded list, and list.Count is
            ' tested after it to see whether any entity uses this bank account.
            list.ActivateFilter("(EntityGroup=4 OR EntityGroup=2) AND " &
                                 "(BankAccountID = " & CStr(BankAccount.BankAccountID) & _
                                 " OR PrimarySavingsBankAccountID = " & CStr(BankAccount.BankAccountID) & ")", "", DataViewRowState.CurrentRows)

            If list.Count > 0 Then
                If BankAccount.BankAccountID <> _FromBankAccount.BankAccountID Then
                    itmItem = New Infragistics.Win.ValueListItem
                    itmItem.DisplayText = BankAccount.AccountName
                    itmItem.DataValue = BankAccount

                    ' Add returns the new item's index, which is kept only for the previous
                    ' selection; otherwise intSelectedIndex stays 0.
                    If Not (_ToBankAccount Is Nothing) AndAlso (BankAccount.BankAccountID = _ToBankAccount.BankAccountID) Then
                        intSelectedIndex = cmbToBankAccount.Items.Add(itmItem)
                    Else
                        cmbToBankAccount.Items.Add(itmItem)
                    End If
                End If
            End If
        Next

        If cmbToBankAccount.Items.Count >= 1 Then
            cmbToBankAccount.Visible = True
            cmbToBankAccount.SelectedIndex = intSelectedIndex
            _ToBankAccount = cmbToBankAccount.SelectedItem.DataValue
        Else
            ' With no candidates a placeholder holding a blank BankAccount is added and
            ' _ToBankAccount is set to Nothing. The combo is therefore never empty, and
            ' LoadSettlements skips its load because _ToBankAccount is Nothing.
            Dim dummyAcc As New libLockdown.BankAccount
            itmItem = New Infragistics.Win.ValueListItem
            itmItem.DisplayText = "No Settlements"
            itmItem.DataValue = dummyAcc
            cmbToBankAccount.Items.Add(itmItem)
            cmbToBankAccount.Visible = True
            cmbToBankAccount.SelectedIndex = 0
            _ToBankAccount = Nothing
        End If
        ' The check panel is hidden in ACH mode or when either account is ACH only.
        If libLockdown.Globals.GlobalSettings.UserOptions.SettlementUseAchSettlements Then
            UcCheck1.Visible = False
        ElseIf ((Not _FromBankAccount Is Nothing AndAlso _FromBankAccount.ACHOnly) OrElse (Not _ToBankAccount Is Nothing AndAlso _ToBankAccount.ACHOnly)) Then
            UcCheck1.Visible = False
        Else
            UcCheck1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Lists all bank accounts by name and preselects the cash drawer's account, or the first
    ''' account if that one is absent. It then sets the check panel's visibility and starts timLoad.
    ''' </summary>
    Private Sub LoadFromBankAccounts()
        Dim itmItem As Infragistics.Win.ValueListItem
        Dim BankAccount As libLockdown.BankAccount
        Dim BankAccList As New libLockdown.BankAccountList

        BankAccList.DBFind(libLockdown.BankAccountList.DBFindEnum.All, "0", False)
        BankAccList.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)
        cmbFromBankAccount.Items.Clear()
        For Each BankAccount In BankAccList
            itmItem = New Infragistics.Win.ValueListItem
            itmItem.DisplayText = BankAccount.AccountName
            itmItem.DataValue = BankAccount
            cmbFromBankAccount.Items.Add(itmItem)
            If BankAccount.BankAccountID = libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID Then
                ' The item just added is the cash drawer's account, so its index is Count - 1.
                cmbFromBankAccount.SelectedIndex = cmbFromBankAccount.Items.Count - 1
                UcCheck1.BankAccount = cmbFromBankAccount.SelectedItem.DataValue
                UcCheck1.AssignCheckNumber()
            End If
        Next

        If BankAccList.Count = 0 Then
            cmbFromBankAccount.Visible = False
        Else
            If BankAccList.Count >= 1 Then
                cmbFromBankAccount.Visible = True
                If cmbFromBankAccount.SelectedIndex < 0 Then
                    cmbFromBankAccount.SelectedIndex = 0
                End If
                _FromBankAccount = cmbFromBankAccount.SelectedItem.DataValue
            End If
        End If

        ' AndAlso binds tighter than OrElse, so this reads as (From is ACH only) OrElse (To is ACH
        ' only). _ToBankAccount may still hold the previous load's value here; LoadToBankAccounts
        ' checks again after it is refreshed.
        If Not _FromBankAccount Is Nothing AndAlso _FromBankAccount.ACHOnly OrElse Not _ToBankAccount Is Nothing AndAlso _ToBankAccount.ACHOnly Then
            UcCheck1.Visible = False
        Else
            UcCheck1.Visible = True
        End If
        timLoad.Start()
    End Sub

    ''' <summary>
    ''' Rebuilds _Entities and both tables for the selected From and To pair, then always rebinds
    ''' the grid and refreshes the total. The first pass sweeps the entities found for the From
    ''' bank; the second adds savings held at the From bank by entities whose primary bank is the To
    ''' account.
    ''' </summary>
    Public Sub LoadSettlements()
        Dim ent As libLockdown.FinancialEntity
        Dim acct As libLockdown.Account
        Dim accounts As libLockdown.AccountList
        Dim list As libLockdown.FinancialEntityList
        Dim balances As libLockdown.AccountList
        Dim balanceAccount As libLockdown.Account
        Dim currentEntity As libLockdown.FinancialEntity
        Dim savingsIndex As Integer
        Dim primaryAccountsList As libLockdown.AccountList
        Dim primaryAccount As libLockdown.Account
        Dim activeEntities As libLockdown.FinancialEntityList
        Try
            ProgressBarWaitIndefinite("Loading Residents...")

            ' When this test fails, nothing is cleared, so the grid rebinds the previous data.
            If cmbToBankAccount.Visible AndAlso _FromBankAccount.BankAccountID <> 0 Then
                Dim AmtList As ArrayList

                list = New libLockdown.FinancialEntityList
                _Entities.Clear()
                _dctBalances.Clear()
                _dctInclude.Clear()
                list.Clear()


                ' The placeholder's blank account, or Nothing, skips the load and leaves the
                ' tables empty.
                If Not _ToBankAccount Is Nothing AndAlso _ToBankAccount.BankAccountID <> 0 Then
                    list.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ByPrimaryBankIDs, _FromBankAccount.BankAccountID, False)

                    list.ActivateFilter("(EntityGroup=4 OR EntityGroup=2) AND " &
                                         "(BankAccountID = " & CStr(_ToBankAccount.BankAccountID) &
                                         " OR PrimarySavingsBankAccountID = " & CStr(_ToBankAccount.BankAccountID) & ")", "", DataViewRowState.CurrentRows)

                    For Each ent In list
                        AmtList = New ArrayList
                        AmtList.Add(0)
                        AmtList.Add(0)
                        AmtList.Add(0)
                        ' Example: primary bank A and savings bank B. From A to B, the first test
                        ' fails, so the primary amount stays 0, and the second passes, so the
                        ' savings are swept. From B to A, only the primary balance is taken. When
                        ' the primary and savings banks are the same, both are taken.
                        balances = Nothing
                        'Get all Entity accounts.

                        'block is to make certain that savings from saving accounts does not get sent to the From Account.

                        If _ToBankAccount.BankAccountID <> ent.PrimarySavingsBankAccountID OrElse (_ToBankAccount.BankAccountID = ent.PrimarySavingsBankAccountID AndAlso ent.PrimarySavingsBankAccountID = ent.PrimaryBankAccountID) Then
                            'Get primary account.
                            AmtList(0) = ent.GetPrimaryAccountBalance(_FromBankAccount.BankAccountID) / 100
                            ' Balances are in cents and divided by 100, and a negative balance
                            ' counts as nothing to sweep: 2550 becomes 25.5, while -300 becomes 0.
                            If AmtList(0) < 0 Then AmtList(0) = 0
                        End If

                        If _ToBankAccount.BankAccountID <> ent.PrimaryBankAccountID OrElse (_ToBankAccount.BankAccountID = ent.PrimarySavingsBankAccountID AndAlso ent.PrimarySavingsBankAccountID = ent.PrimaryBankAccountID) Then

                            'Get savings account(s). All savings accounts go the the same account, or to the same savings account
                            balances = ent.GetAllResidentSavingsAccounts(False)
                            savingsIndex = 0
                            For Each acct In balances
                                If acct.BankAccountID = _FromBankAccount.BankAccountID Then
                                    If acct.SubAccountKey = 2 Then  'Saving1
                                        savingsIndex = 1
                                    Else  'Saving2
                                        savingsIndex = 2
                                    End If
                                    ' Positive savings at the From bank are summed into their
                                    ' column, so two accounts with the same key add together.
                                    If acct.Balance > 0 Then
                                        AmtList(savingsIndex) += acct.Balance / 100
                                    End If
                                End If
                            Next
                        End If


                        'Add to Entities if balance is over 0 for either primary or savings account
                        If AmtList(0) = 0 AndAlso AmtList(1) = 0 AndAlso AmtList(2) = 0 Then
                            ' Zero-balance entities are removed from the list, so CopyInto copies
                            ' only entities that have table entries.
                            list.RemoveRow(ent.DataRow)
                        Else
                            _dctBalances.Add(ent.EntityID, AmtList)
                            _dctInclude.Add(ent.EntityID, chkSelectAll.Checked)
                        End If
                    Next

                    ' The same filter used above is applied again when the remaining rows are
                    ' copied into _Entities' dataset.
                    list.CopyInto(_Entities.BaseDataset, "(EntityGroup=4 OR EntityGroup=2) AND " &
                                         "(BankAccountID = " & CStr(_ToBankAccount.BankAccountID) &
                                         " OR PrimarySavingsBankAccountID = " & CStr(_ToBankAccount.BankAccountID) & ")", DataViewRowState.CurrentRows)


                    'Get savings account(s), if any, for existing residents, that are linked to the same savings account
                    accounts = New libLockdown.AccountList
                    activeEntities = New libLockdown.FinancialEntityList

                    ' Second pass over the resident-balance liability accounts. It adds entities
                    ' whose primary bank is the To account and whose savings bank is the From
                    ' account, which the first pass's bank filter may not have picked up.
                    accounts.DBFind(True, libLockdown.AccountList.DBFindEnum.AllByNumber, libLockdown.AccountList.AccountType.LIAB_RESIDENT_BALANCES)
                    For Each balanceAccount In accounts
                        AmtList = New ArrayList
                        AmtList.Add(0)
                        AmtList.Add(0)
                        AmtList.Add(0)

                        activeEntities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, balanceAccount.EntityID)
                        currentEntity = activeEntities(0)
                        If balanceAccount.BankAccountID = currentEntity.PrimaryBankAccountID Then
                            ' And evaluates both sides, unlike AndAlso, but both are plain
                            ' comparisons, so the result is the same.
                            If _ToBankAccount.BankAccountID = currentEntity.PrimaryBankAccountID And _FromBankAccount.BankAccountID = currentEntity.PrimarySavingsBankAccountID Then

                                ' An entity not yet in either list is added to _Entities and given
                                ' a new entry; otherwise the Else branch adds to its existing
                                ' entry.
                                If list.Find(currentEntity.EntityID) Is Nothing AndAlso _Entities.Find(currentEntity.EntityID) Is Nothing Then
                                    _Entities.DBFind(False, libLockdown.FinancialEntityList.DBFindEnum.EntityID, currentEntity.EntityID)
                                    primaryAccountsList = New libLockdown.AccountList
                                    primaryAccountsList = currentEntity.GetAllResidentSavingsAccounts(False)

                                    savingsIndex = 0
                                    For Each primaryAccount In primaryAccountsList
                                        ' Only the savings account at the From bank whose
                                        ' SubAccountKey matches this liability account is used.
                                        If primaryAccount.BankAccountID = _FromBankAccount.BankAccountID AndAlso primaryAccount.SubAccountKey = balanceAccount.SubAccountKey Then
                                            If primaryAccount.SubAccountKey = 2 Then  'Savings1
                                                savingsIndex = 1
                                            Else  'Savings2
                                                savingsIndex = 2
                                            End If
                                            If primaryAccount.Balance > 0 Then
                                                AmtList(savingsIndex) += primaryAccount.Balance / 100
                                                ' Cap: when the running total would exceed the
                                                ' liability's absolute balance, that absolute amount
                                                ' is added instead of the savings balance. For
                                                ' example, savings of 4000 cents against a liability
                                                ' of -3000 cents, starting from 0, gives 40 > 30, so
                                                ' the entry becomes 30.
                                                If AmtList(savingsIndex) > Math.Abs(balanceAccount.Balance / 100) Then
                                                    AmtList(savingsIndex) -= primaryAccount.Balance / 100
                                                    AmtList(savingsIndex) += Math.Abs(balanceAccount.Balance / 100)
                                                End If
                                            End If
                                        End If
                                    Next


                                    ' The entry is added only when there is something to sweep.
                                    ' The entity was put in _Entities regardless, so InitializeRow
                                    ' hides it when it has no entry.
                                    If (AmtList(0) > 0 OrElse AmtList(1) > 0) OrElse AmtList(2) > 0 Then
                                        _dctBalances.Add(currentEntity.EntityID, AmtList)
                                        _dctInclude.Add(currentEntity.EntityID, chkSelectAll.Checked)
                                    End If
                                Else
                                    ' Reuses the ArrayList from the first pass, so the savings are
                                    ' added on top of the amounts already there.
                                    AmtList = CType(_dctBalances(currentEntity.EntityID), ArrayList)

                                    primaryAccountsList = New libLockdown.AccountList
                                    primaryAccountsList = currentEntity.GetAllResidentSavingsAccounts(False)

                                    savingsIndex = 0
                                    For Each primaryAccount In primaryAccountsList
                                        If primaryAccount.BankAccountID = _FromBankAccount.BankAccountID AndAlso primaryAccount.SubAccountKey = balanceAccount.SubAccountKey Then
                                            If primaryAccount.SubAccountKey = 2 Then  'Savings1
                                                savingsIndex = 1
                                            Else  'Savings2
                                                savingsIndex = 2
                                            End If
                                            If primaryAccount.Balance > 0 Then
                                                AmtList(savingsIndex) += primaryAccount.Balance / 100
                                                If AmtList(savingsIndex) > Math.Abs(balanceAccount.Balance / 100) Then
                                                    AmtList(savingsIndex) -= primaryAccount.Balance / 100
                                                    AmtList(savingsIndex) += Math.Abs(balanceAccount.Balance / 100)
                                                End If
                                                _dctBalances(currentEntity.EntityID) = AmtList
                                            End If
                                        End If
                                    Next

                                End If
                            End If
                        End If

                    Next

                End If
            End If

            ' Runs even when nothing was loaded, so the grid and the total always match the
            ' current tables.
            BindGrids()
            DisplaySweepAmount()

        Finally
            CloseWait()
        End Try
    End Sub


    ''' <summary>
    ''' Sums the three amounts of each grid row whose include flag is True, shows the total and
    ''' returns it in cents. For example, 25.5 + 10.25 = 35.75 gives 3575. CLng rounds to the
    ''' nearest whole number, so a floating-point result such as 3574.9999 still returns 3575.
    ''' </summary>
    Private Function DisplaySweepAmount() As Int64
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim AmtList As ArrayList
        Dim amt As Double = 0

        For Each Row In gridFunds.Rows
            ' Rows without an include entry have no balance entry either and are skipped.
            If _dctInclude.Contains(CLng(Row.Cells("EntityID").Value)) Then
                If CBool(_dctInclude.Item(CLng(Row.Cells("EntityID").Value))) = True Then
                    AmtList = CType(_dctBalances.Item(CLng(Row.Cells("EntityID").Value)), ArrayList)
                    amt += AmtList(0)  'Primary Account
                    amt += AmtList(1)  'Savings1
                    amt += AmtList(2)  'Savings2
                End If
            End If
        Next
        lblDepositAmount.Text = MoneyFormat(amt * 100)
        Return CLng(amt * 100)
    End Function

    Private Sub timLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timLoad.Tick
        Try
            Cursor.Current = Cursors.WaitCursor
            Me.gridFunds.Enabled = False
            ' Disabled at once, so each Start of the timer gives exactly one load.
            timLoad.Enabled = False

            LoadToBankAccounts()
            ' LoadToBankAccounts always leaves at least one item, possibly the placeholder, so
            ' this test always passes; for the placeholder, LoadSettlements skips the load itself.
            If cmbToBankAccount.Items.Count > 0 Then
                LoadSettlements()
            End If

        Finally
            Cursor.Current = Cursors.Arrow
            Me.gridFunds.Enabled = True
        End Try
    End Sub

End Class
