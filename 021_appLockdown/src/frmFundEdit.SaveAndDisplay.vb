' A Windows form for viewing, creating and editing site funds. On Load it fills the user,
' inventory and customer-site lists and shows an empty form. Choosing a fund in UcAccountFind1, or
' clicking create, puts the fund in _FundList and _Fund, and UpdateDisplay copies its fields into
' the controls. cmdSave_Click checks the input, copies the controls back onto _Fund and saves
' inside one database transaction, asking along the way whether to push changed collection
' settings onto unpaid bills. After a save, _Fund is cleared, the global site-fund cache is
' reloaded and the form returns to its empty state.
Imports Infragistics.Win
Imports libLockdown

Partial Public Class frmFundEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the fund being edited. Selecting a fund and creating a new one both replace its
    ''' contents, and _Fund points at its element.
    ''' </summary>
    Private _FundList As New FinancialEntityList
    ''' <summary>
    ''' Filled on Load with site funds sorted by name. Managers get an extra False argument in the
    ''' lookup, which widens or narrows the set.
    ''' </summary>
    Private _DisplayFundList As New FinancialEntityList
    ''' <summary>
    ''' All users, sorted by user name, loaded once when the form loads.
    ''' </summary>
    Private _Users As New UserList

#Region "Constructor"
    ''' <summary>
    ''' Sets the window icon from the project resources after the designer builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.LockIcon
    End Sub
#End Region

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in order and each returns early without touching _Fund: a fund exists, the name
    ''' is not blank, a tax rate is not set on the Smart Card fund, and onsite products do not block
    ''' deactivation. Only after these pass are control values copied onto _Fund and saved.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' These flags stay False for new funds, so the "update unpaid debts" prompts appear only
        ' when an existing fund's values change.
        Dim bCollectPercentChanged As Boolean = False
        Dim bCollectPriorityChanged As Boolean = False
        Dim bCollectThresholdChanged As Boolean = False
        Dim frmError As frmErrorBox
        Dim lstOnsiteProducts As ProductList

        Try
            If _Fund Is Nothing Then
                MsgBox("Select or create a fund first.", MsgBoxStyle.Exclamation, "No Fund to Save")
                Exit Sub
            End If
            ' Trim means a name of only spaces counts as empty.
            If txtFundName.Text.Trim.Length < 1 Then
                MsgBox("Please enter a fund name.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' A new fund is exempt because it is not yet the configured Smart Card fund. A rate of
            ' 0 or a non-numeric rate passes this check.
            If IsNumeric(txtTaxRate.Value) AndAlso txtTaxRate.Value > 0 Then
                If Not _Fund.IsNew AndAlso _Fund.EntityId = GlobalSettings.UserOptions.SmartCardFundID("") Then
                    MsgBox("The Smart Card fund can not have taxes enabled on it.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            'Must change the onsiteCommissary fund for any products that are set for this fund to be posted before deactivating the fund (for the fund entityid to be null in the products table)
            'if the fund was deactivated, there would be an issue posting these products
            If _Fund.EntityID > 0 AndAlso _Fund.IsOnsiteCommissaryFund AndAlso _Fund.IsActive Then
                ' The product check runs only when a saved, active onsite commissary fund is
                ' losing its active flag or its onsite flag.
                If Not chkActive.Checked OrElse Not chkOnsiteCommissaryFund.Checked Then
                    lstOnsiteProducts = New ProductList
                    lstOnsiteProducts.DBFind(True, ProductList.DBFindEnum.FindByFundID, _Fund.EntityID)
                    If lstOnsiteProducts.Count > 0 Then
                        Dim sb As New System.Text.StringBuilder
                        sb.Append("Change the Onsite Fund for the following products in order to deactivate this fund:")
                        sb.Append(vbNewLine)
                        For Each onsiteProduct As Product In lstOnsiteProducts
                            ' Each product gets its own line in the form "OrderCode -
                            ' ShortDescription", after a heading line and a blank line.
                            sb.Append(String.Format("{0}{1} - {2}", vbNewLine, onsiteProduct.OrderCode, onsiteProduct.ShortDescription))
                        Next
                        frmError = New frmErrorBox
                        frmError.MsgType = frmErrorBox.ErrorMsgType.WarningMsg
                        frmError.ReasonMsg = "This fund is currently set as the Onsite Fund for one or more onsite products. Deactivating this fund or removing it's Onsite Fund status can cause issues with posting the involved products."
                        frmError.ErrorTitle = "Fund Warning"
                        frmError.UserActionMsg = sb.ToString
                        frmError.AlwaysShowScrollBar = True
                        frmError.ShowDialog()

                        ' The dialog is modal, and the save is abandoned after it closes. The
                        ' products must be moved to another onsite fund before this change can be
                        ' saved.
                        Exit Sub
                    End If
                End If
            End If

            ' From here, control values are copied onto the in-memory fund. Nothing reaches the
            ' database until the transaction below.
            _Fund.Name = txtFundName.Text
            _Fund.CheckPayTo = txtCheckPayTo.Text
            _Fund.CollectPercent = Me.nmCollectPercent.Value
            _Fund.CollectPercentInitial = Me.nmCollectPercentInitial.Value
            _Fund.CollectPriority = Me.nmCollectPriority.Value
            _Fund.CashOnlySales = Me.chkCashOnlySales.Checked
            _Fund.Comment = Me.txtNotes.Text
            _Fund.AvgBalancePayrollCollection = Me.chkAvgBalancePayrollCollection.Checked
            _Fund.AllowMedSavingsBillCollect = Me.chkAllowMedSavingsCollections.Checked
            _Fund.CollectOnlyWhileClosed = Me.chkCollectOnlyWhileClosed.Checked
            _Fund.PayrollCollectionPercent = Me.nmPayrollCollectionPercent.Value
            _Fund.AllowNegativeCashDisbursements = chkAllowNegativeDisbursements.Checked
            _Fund.IsActive = chkActive.Checked
            _Fund.IgnoreNSFCheckDisburse = chkIgnoreNSF.Checked
            _Fund.CollectSalesTax = ChkCollectTax.Checked
            _Fund.InitialCollectionAvgDays = nmInitialBalanceAvgDays.Value
            _Fund.MinDiscretionaryBalance = nmMinDiscretionaryBalance.Value
            _Fund.AllowNegativeBalance = chkNegativeBalance.Checked
            'If no fund group is selected, the Fund Group ID will become zero
            _Fund.FundGroupID = CInt(Me.ddlFundGroup.SelectedItem.DataValue)
            If IsNumeric(txtTaxRate.Text.Trim) Then
                ' The box holds a percent and the fund stores a fraction, so 7.5 becomes 0.075.
                ' UpdateDisplay multiplies by 100 to show it again. If the text is not numeric,
                ' the fund keeps its previous rate.
                _Fund.SalesTaxPercent = CDbl(txtTaxRate.Text) / 100
            End If
            _Fund.SalesTaxInPrice = Me.chkTaxInPrice.Checked
            ' Each combo item's DataValue is a fund id, converted to Integer for the four tax
            ' collection slots.
            _Fund.TaxCollectionFundID = CInt(Me.cmbTaxCollectionFund.SelectedItem.DataValue)
            _Fund.Tax2CollectionFundID = CInt(Me.cmbTax2CollectionFund.SelectedItem.DataValue)
            _Fund.Tax3CollectionFundID = CInt(Me.cmbTax3CollectionFund.SelectedItem.DataValue)
            _Fund.Tax4CollectionFundID = CInt(Me.cmbTax4CollectionFund.SelectedItem.DataValue)
            _Fund.AutoTransactionDebtWriteOff = chkAutoTransactionWriteOff.Checked
            _Fund.OldDebtWriteOffEnabled = Me.chkOldDebtWriteOff.Checked
            _Fund.WriteOffReleaseDebt = chkAutoWriteOffDebtAtRelease.Checked
            _Fund.CollectInitialPercentBill = chkBaseCollectiononBillAmnt.Checked
            _Fund.CollectOnRelease = chkCollectOnRelease.Checked
            'bug 1587 - save the number of days for the write off threshold, or save 0 if no threshold.
            If chkDebtWriteOffDays.Checked = True Then
                ' An unchecked box stores 0, and UpdateDisplay reads 0 as "no threshold".
                _Fund.DebtWriteOffDays = Me.nmDebtWriteOffDays.Value
            Else
                _Fund.DebtWriteOffDays = 0
            End If
            'bug 5574
            If (cmbBankAccount.SelectedIndex >= 0) And (cmbBankAccount.Visible = True) Then
                ' The bank account is saved only when the combo is visible and has a selection.
                ' Otherwise it is reset to 0.
                _Fund.PrimaryBankAccountID = CInt(cmbBankAccount.SelectedItem.DataValue)
            Else
                _Fund.PrimaryBankAccountID = 0
            End If
            ' Unlike the bank account, an empty selection in the user, inventory or site combos
            ' leaves the fund's current value unchanged.
            If cmbUsers.SelectedIndex >= 0 Then
                _Fund.AllowedUserId = CInt(Me.cmbUsers.SelectedItem.DataValue)
            End If
            If cmbInventory.SelectedIndex >= 0 Then
                ' Inventory and site combo items carry the whole FinancialEntity in DataValue, so
                ' the id is read from it.
                _Fund.InventoryID = CType(Me.cmbInventory.SelectedItem.DataValue, FinancialEntity).EntityID
            End If
            If cmbSite.SelectedIndex >= 0 Then
                _Fund.CustomerID = CType(Me.cmbSite.SelectedItem.DataValue, FinancialEntity).EntityID
            End If
            _Fund.CollectionThresholdAmount = nmMonthlyDepositThreshold.Value
            _Fund.IsOnsiteCommissaryFund = chkOnsiteCommissaryFund.Checked

            '   Now save throughout the transaction
            Try
                ' The fund write, any bill updates and the receipt-copies setting all commit or
                ' roll back together.
                Globals.GlobalSettings.Database.JoinTransaction()

                If _Fund.IsNew Then
                    ' New funds are inserted through OpenEntity. Existing funds have their
                    ' modified fields checked before DBUpdate writes the record.
                    _Fund.OpenEntity(GlobalSettings.Database, 0, Nothing, "", False, DateTime.Now, DateTime.Now, "", 0, 0, False)
                Else
                    bCollectPercentChanged = _Fund.IsFieldModified("CollectPercent")
                    bCollectPriorityChanged = _Fund.IsFieldModified("CollectPriority")
                    bCollectThresholdChanged = _Fund.IsFieldModified("CollectionAmountThreshold")

                    _Fund.DBUpdate(Nothing)
                End If

                If bCollectPercentChanged Then
                    ' The default button is Cancel, and both No and Cancel leave existing bills
                    ' alone. The prompt appears while the transaction is still open.
                    If MessageBox.Show("Would you like to have unpaid debts collected at the new percentage?", "Update Debt", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3) = System.Windows.Forms.DialogResult.Yes Then
                        Dim objTransList As New TransactionList
                        ' Loads the active bills for this fund, stamps each with the new percent,
                        ' and writes them back in one DBUpdate call.
                        objTransList.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, _Fund.EntityID)
                        For Each xAct As Transaction In objTransList
                            xAct.CollectPercent = _Fund.CollectPercent
                        Next
                        objTransList.DBUpdate()
                    End If
                End If
                If bCollectPriorityChanged Then
                    If MessageBox.Show("Would you like to have unpaid debts collected at the new priority?", "Update Debt", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3) = System.Windows.Forms.DialogResult.Yes Then
                        Dim objTransList As New TransactionList
                        ' Same pattern as the percent update, but it copies the new collection
                        ' priority.
                        objTransList.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, _Fund.EntityID)
                        For Each xAct As Transaction In objTransList
                            xAct.CollectPriority = _Fund.CollectPriority
                        Next
                        objTransList.DBUpdate()
                    End If
                End If
                If bCollectThresholdChanged Then
                    If MessageBox.Show("Would you like to have unpaid debts collected at the new monthly collection threshold?", "Update Debt", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3) = System.Windows.Forms.DialogResult.Yes Then
                        Dim objTransList As New TransactionList
                        ' Same pattern again, copying the fund's threshold amount onto each bill's
                        ' CollectionAmountThreshold.
                        objTransList.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, _Fund.EntityID)
                        For Each xAct As Transaction In objTransList
                            xAct.CollectionAmountThreshold = _Fund.CollectionThresholdAmount
                        Next
                        objTransList.DBUpdate()
                    End If
                End If

                If cmbBillingReceipts.SelectedIndex >= 0 Then
                    ' Receipt copies are a per-fund print option keyed by the fund's EntityID, so
                    ' a new fund already has its id by this point.
                    GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies(_Fund.EntityID, False, "") = CInt(cmbBillingReceipts.SelectedItem.DataValue)
                End If

                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                ' Rolling back and then rethrowing lets the outer handlers choose the message. For
                ' example, a duplicate name reaches the DuplicateNameException branch with nothing
                ' saved.
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try

            ' Clearing _Fund makes UpdateDisplay take its empty-form branch. The site-fund cache
            ' is reloaded first so other screens see the saved values.
            _Fund = Nothing

            GlobalSettings.LoadSiteFunds()

            UpdateDisplay()
            Me.UcAccountFind1.Focus()

        Catch ex As System.Data.DuplicateNameException
            ' The user keeps their entries, because _Fund is cleared only after a successful
            ' commit.
            MsgBox("This fund name already exists.  Please use a different name.", MsgBoxStyle.Exclamation)
        Catch ex As TFValidationException
            MsgBox(ex.Message)
            Exit Sub
        Catch ex As Exception
            ' Any other error goes to the shared retry dialog, and the form state is left as it
            ' was.
            GenericTryAgainError("SAVE ERROR", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the chosen fund from the database by id into _FundList and edits its first row. The
    ''' search box is cleared only when the selection is committed.
    ''' </summary>
    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        _FundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Entity.EntityID)
        _Fund = _FundList(0)
        UpdateDisplay()
        If Committed Then
            UcAccountFind1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Clears _FundList so the new unsaved entity is its only member. The fund is marked as a
    ''' SiteFund so it belongs with the funds this form lists.
    ''' </summary>
    Private Sub cmdCreateNewFund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateNewUser.Click
        Try
            _FundList.Clear()
            _Fund = _FundList.NewEntity()
            _Fund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
            UpdateDisplay()
            Me.txtFundName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "UpdateDisplay"
    ''' <summary>
    ''' With a fund set, copies every field into the controls, sets which controls are enabled and
    ''' visible, and reloads the dependent combos. With no fund, resets the controls to defaults and
    ''' shows lblHide. Errors are shown in a message box, not thrown.
    ''' </summary>
    Private Sub UpdateDisplay()
        Dim Utilities As UserOptions
        Try
            If Not _Fund Is Nothing Then
                ' The contacts button needs a saved fund and the institution option. The "new
                ' fund" label shows only for unsaved funds.
                If _Fund.IsNew Then
                    lblNewFund.Visible = True
                    cmdContacts.Visible = False
                Else
                    lblNewFund.Visible = False
                    If GlobalSettings.UserOptions.IncludeFundsInInstitution("") Then
                        cmdContacts.Visible = True
                    Else
                        cmdContacts.Visible = False
                    End If
                End If
                chkAutoTransactionWriteOff.Checked = _Fund.AutoTransactionDebtWriteOff
                txtFundName.Text = _Fund.Name
                txtCheckPayTo.Text = _Fund.CheckPayTo
                Me.nmCollectPercent.Value = _Fund.CollectPercent
                Me.nmCollectPercentInitial.Value = _Fund.CollectPercentInitial
                nmCollectPriority.Value = _Fund.CollectPriority
                Me.nmPayrollCollectionPercent.Value = _Fund.PayrollCollectionPercent
                chkCashOnlySales.Checked = _Fund.CashOnlySales
                chkActive.Checked = _Fund.IsActive
                ChkCollectTax.Checked = _Fund.CollectSalesTax
                ' The stored fraction becomes a percent, so 0.075 shows as "7.5". This reverses
                ' the division by 100 done on save.
                Me.txtTaxRate.Text = CStr(_Fund.SalesTaxPercent * 100)
                Me.chkTaxInPrice.Checked = _Fund.SalesTaxInPrice
                txtNotes.Text = _Fund.Comment
                Me.nmMinDiscretionaryBalance.Value = _Fund.MinDiscretionaryBalance
                lblHide.Visible = False
                chkNegativeBalance.Checked = _Fund.AllowNegativeBalance
                chkIgnoreNSF.Checked = _Fund.IgnoreNSFCheckDisburse
                nmInitialBalanceAvgDays.Value = _Fund.InitialCollectionAvgDays
                Me.chkAvgBalancePayrollCollection.Checked = _Fund.AvgBalancePayrollCollection
                Me.chkAllowMedSavingsCollections.Checked = _Fund.AllowMedSavingsBillCollect
                Me.chkCollectOnlyWhileClosed.Checked = _Fund.CollectOnlyWhileClosed
                chkAllowNegativeDisbursements.Checked = _Fund.AllowNegativeCashDisbursements
                Me.chkOldDebtWriteOff.Checked = _Fund.OldDebtWriteOffEnabled
                Me.chkAutoWriteOffDebtAtRelease.Checked = _Fund.WriteOffReleaseDebt
                Me.chkBaseCollectiononBillAmnt.Checked = _Fund.CollectInitialPercentBill
                Me.chkCollectOnRelease.Checked = _Fund.CollectOnRelease
                nmMonthlyDepositThreshold.Value = _Fund.CollectionThresholdAmount
                Me.chkOnsiteCommissaryFund.Checked = _Fund.IsOnsiteCommissaryFund

                ' A stored value of 0 days means no threshold, which leaves the box unchecked.
                If _Fund.DebtWriteOffDays > 0 Then
                    chkDebtWriteOffDays.Checked = True
                Else
                    chkDebtWriteOffDays.Checked = False
                End If
                nmDebtWriteOffDays.Value = _Fund.DebtWriteOffDays

                '   Disable editing of values if it's a bonded bond fund
                If _Fund.IsBondFund Then
                    ' Bond funds lock collection and tax settings. For other funds, the tax rate
                    ' and tax-in-price controls follow the Collect Tax checkbox.
                    nmCollectPercent.Enabled = False
                    nmCollectPercentInitial.Enabled = False
                    nmCollectPriority.Enabled = False
                    chkCashOnlySales.Enabled = False
                    ChkCollectTax.Enabled = False
                    txtTaxRate.Enabled = False
                    chkTaxInPrice.Enabled = False
                Else
                    nmCollectPercent.Enabled = True
                    nmCollectPercentInitial.Enabled = True
                    nmCollectPriority.Enabled = True
                    chkCashOnlySales.Enabled = True
                    ChkCollectTax.Enabled = True
                    txtTaxRate.Enabled = ChkCollectTax.Checked
                    chkTaxInPrice.Enabled = ChkCollectTax.Checked
                End If

                'Show the write off debt checkbox
                If GlobalSettings.UserOptions.DebtWriteoffEnable("") Then
                    chkOldDebtWriteOff.Visible = True
                Else
                    chkOldDebtWriteOff.Visible = False
                End If

                ' The second to fourth tax collection combos appear only for the default sale fund
                ' or an onsite commissary fund.
                If _Fund.EntityID = GlobalSettings.UserOptions.DefaultSaleEntityID("") OrElse _Fund.IsOnsiteCommissaryFund Then
                    cmbTax2CollectionFund.Visible = True
                    cmbTax3CollectionFund.Visible = True
                    cmbTax4CollectionFund.Visible = True
                Else
                    cmbTax2CollectionFund.Visible = False
                    cmbTax3CollectionFund.Visible = False
                    cmbTax4CollectionFund.Visible = False
                End If
                nmMonthlyDepositThreshold.Value = _Fund.CollectionThresholdAmount

                Utilities = GlobalSettings.UserOptions
                ' When the fund id is nonzero and matches the configured email, timed-product or
                ' phone-card fund, cash-only sales is forced on and locked.
                If _Fund.EntityID AndAlso (Not (Utilities.EmailFundID("") <> _Fund.EntityID AndAlso Utilities.TimedProductFundID("") <> _Fund.EntityID) OrElse Utilities.PhoneCardFund("") = _Fund.EntityID) Then
                    chkCashOnlySales.Checked = True
                    chkCashOnlySales.Enabled = False
                Else
                    chkCashOnlySales.Enabled = True
                End If

                ' The combos are reloaded after the fields are set. SetCombos then picks the
                ' inventory and site entries that match the fund.
                LoadBillingReceiptCombo()

                'Bug #5898 moved this code chunk here 
                LoadSalesTaxFundCombo()
                LoadBankAccounts()
                LoadUserCombo()
                SetCombos()
                LoadFundGroupsCombo()
            Else
                ' No fund is selected, so defaults are shown: 100 percent collection, priority 1,
                ' active. lblHide is brought to the front over the editing area.
                lblNewFund.Visible = False
                txtFundName.Text = ""
                txtCheckPayTo.Text = ""
                Me.nmCollectPercent.Value = 100
                Me.nmCollectPercentInitial.Value = 100
                Me.nmPayrollCollectionPercent.Value = 100
                nmCollectPriority.Value = 1
                chkCashOnlySales.Checked = False
                txtNotes.Text = ""
                chkAvgBalancePayrollCollection.Checked = False
                chkActive.Checked = True
                lblHide.Visible = True
                lblHide.BringToFront()
                cmbTax2CollectionFund.Visible = False
                cmbTax3CollectionFund.Visible = False
                cmbTax4CollectionFund.Visible = False
                nmMonthlyDepositThreshold.Value = 0
                nmMonthlyDepositThreshold.Value = 0
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Opens the fund-options help page in a non-modal window.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim help As New frmHelpDisplay
        help.ShowHelpFile(frmHelpDisplay.HelpFileEnum.FundEditOptions)
        help.Show()
    End Sub

    ''' <summary>
    ''' Loads the lists this form needs once, then calls UpdateDisplay with no fund so the form
    ''' opens empty.
    ''' </summary>
    Private Sub frmFundEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        UcAccountFind1.AutoSelectNextControl = True
        If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
            _DisplayFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund, False)
        Else
            _DisplayFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        End If
        _DisplayFundList.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        _Users.ActivateFilter("", "UserName ASC", DataViewRowState.CurrentRows)
        LoadInventoryLocationCombo(Me.cmbInventory)
        cmbInventory.Visible = True
        lblInventory.Visible = True
        LoadCustomerSites()
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Each item stores the site entity itself as DataValue, so SetCombos and cmdSave_Click can
    ''' read its EntityID.
    ''' </summary>
    Private Sub LoadCustomerSites()
        Dim lst As ValueListItem
        For Each site As FinancialEntity In GlobalSettings.CustomerSites
            lst = New ValueListItem
            lst.DisplayText = site.Name
            lst.DataValue = site
            cmbSite.Items.Add(lst)
        Next
    End Sub

    ''' <summary>
    ''' Index 0 is chosen first as a fallback. The loops then select the item whose EntityID matches
    ''' the fund, and if more than one matches, the last one wins. This assumes both combos already
    ''' hold items, which Load provides.
    ''' </summary>
    Private Sub SetCombos()
        Dim pli As ValueListItem
        cmbInventory.SelectedIndex = 0
        For Each pli In cmbInventory.Items
            If CType(pli.DataValue, FinancialEntity).EntityID = _Fund.InventoryID Then
                cmbInventory.SelectedItem = pli
            End If
        Next
        cmbSite.SelectedIndex = 0
        For Each pli In cmbSite.Items
            If CType(pli.DataValue, FinancialEntity).EntityID = _Fund.CustomerID Then
                cmbSite.SelectedItem = pli
            End If
        Next
    End Sub

End Class
