' A screen for releasing a batch of residents in one pass, paying out their remaining funds by
' check, cash, ACH or no disbursement. Start must run first: it sets up the check control and
' picks the cash drawer that holds savings, which the display logic, the settlement test and the
' release all read from _SavingsCashDrawer. Residents are gathered into the Residents list by
' account search or by a balance limit, and shown in gridResidents. cmdRelease_Click re-reads that
' list, checks the selected payout form and calls FinancialEntity.ReleaseGroup once. It then
' prints checks, reports and debt letters, exports to the kiosk folder when enabled, and closes
' the screen.
Imports Infragistics.Win.UltraWinGrid
Imports System.IO
Imports libLockdown
Imports libLockdown.Globals

Public Class ucReleaseGroup2
    ''' <summary>
    ''' Raised only after a successful group release, once the success message has been shown and
    ''' before the kiosk export and the screen closing.
    ''' </summary>
    Public Event ResidentsReleased()

    ''' <summary>
    ''' Drawer whose bank account holds resident savings, set in Start. Its BankAccountID is passed
    ''' to ReleaseGroup and used for savings balances in NeedsToSettle. Its CashDrawerID is compared
    ''' with the current drawer to decide whether the Cash option and the savings check number
    ''' apply.
    ''' </summary>
    Private _SavingsCashDrawer As CashDrawer

    Private Sub optDisburse_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDisburse.ValueChanged
        ' Every change of payout type reshows the matching input controls.
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Prepares the screen each time it is shown and has to run before any release, since it fills
    ''' _SavingsCashDrawer.
    ''' </summary>
    Public Sub Start()
        Me.UcAccountFind1.AutoSelectNextControl = False
        Me.UcAccountFind1.Focus()

        'set the resident check disburse to the same as if releasing individually.
        Me.UcCheck1.PrintCheck = GlobalSettings.UserOptions.CheckPrintDefault("") Or GlobalSettings.UserOptions.PrintCheckByDefault("")

        ' The main check is drawn on the bank account of the drawer the user is working in.
        Me.UcCheck1.BankAccount = GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, GlobalSettings.CashDrawer.BankAccountID)
        Me.UcCheck1.Start()

        ' The first option in the list becomes the default payout type.
        Me.optDisburse.CheckedIndex = 0
        Me.UpdateDisplay()

        ' Contact, state ID and SSN fields are hidden for a group release, although their text is
        ' still passed to ReleaseGroup.
        Me.UcCheck1.lblContact.Visible = False
        Me.UcCheck1.cmbContacts.Visible = False
        Me.UcCheck1.lblStateID.Visible = False
        Me.UcCheck1.txtStateID.Visible = False
        Me.UcCheck1.lblSSN.Visible = False
        Me.UcCheck1.txtSSN.Visible = False

        Dim CDList As New CashDrawerList()

        ' Looks up the drawer named in the savings drawer option; it may match nothing.
        CDList.DBFind(CashDrawerList.DBFindEnum.ByID, GlobalSettings.UserOptions.SavingsCashDrawerID(""))

        If CDList.Count > 0 Then
            _SavingsCashDrawer = CDList(0)
        Else
            ' With no matching drawer, savings are taken as held in the current drawer.
            _SavingsCashDrawer = GlobalSettings.CashDrawer
        End If

        If Not _SavingsCashDrawer Is Nothing Then
            ' Savings kept in another drawer's bank account need their own check, so the savings
            ' check number is proposed as the last number used on that account plus one (last 1040
            ' gives 1041).
            If Not _SavingsCashDrawer.CashDrawerID = GlobalSettings.CashDrawer.CashDrawerID Then
                'savings are in a different bank account
                nmSavingsCheck.Value = GlobalSettings.UserOptions.CheckNumberLast(_SavingsCashDrawer.BankAccountID) + 1

                ' Cash payout is dropped when savings are in a separate account. The loop runs
                ' backwards so that removing an item does not shift the indexes still to be
                ' visited.
                For X As Integer = optDisburse.Items.Count - 1 To 0 Step -1
                    If optDisburse.Items(X).DataValue = "Cash" Then
                        optDisburse.Items.Remove(X)
                    End If
                Next

            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows only the controls for the checked payout type by first hiding both payout controls and
    ''' then revealing the needed ones.
    ''' </summary>
    Private Sub UpdateDisplay()
        'show the need components

        Try

            Me.UcCheck1.Visible = False
            Me.UcAdd1.Visible = False

            If optDisburse.CheckedItem.DataValue = "Check" Then
                Me.UcCheck1.Visible = True
                Me.UcCheck1.BringToFront()

                ' The savings check number is needed only when the configured savings drawer
                ' differs from the current drawer.
                If Not GlobalSettings.UserOptions.SavingsCashDrawerID("") = GlobalSettings.CashDrawer.CashDrawerID Then
                    Me.lblSavingsCheckNumber.Visible = True
                    Me.nmSavingsCheck.Visible = True
                Else
                    Me.lblSavingsCheckNumber.Visible = False
                    Me.nmSavingsCheck.Visible = False
                End If

            ElseIf optDisburse.CheckedItem.DataValue = "Cash" Then

                ' Cash is refused when savings sit in another drawer's account, and the selection
                ' is moved back to Check.
                If Not (_SavingsCashDrawer.CashDrawerID = GlobalSettings.CashDrawer.CashDrawerID) Then
                    MessageBox.Show("Cash is currently not supported with savings in a separate bank account.")
                    CheckItem("Check")
                Else
                    ' The ignore-debt box is only ever made visible here, never hidden, so it
                    ' stays as it was when the option is off.
                    If GlobalSettings.UserOptions.IgnoreDebtMoneyReceipt("") Then
                        Me.UcAdd1.chkIgnoreDebt.Visible = True
                    End If
                    Me.UcAdd1.Visible = True
                    Me.UcAdd1.chkHoldFunds.Visible = False
                    Me.UcAdd1.BringToFront()
                End If

            ElseIf optDisburse.CheckedItem.DataValue = "ACH" Then
                ' ACH hides the savings check number, the no-disburse text and the comment box,
                ' and forces ignore-debt off. A warning is shown each time ACH is picked.
                Me.lblSavingsCheckNumber.Visible = False
                Me.nmSavingsCheck.Visible = False
                Me.UcAdd1.Visible = True
                Me.txtNoDisburse.Visible = False
                Me.UcAdd1.chkHoldFunds.Visible = False
                Me.UcAdd1.chkIgnoreDebt.Visible = False
                Me.UcAdd1.chkIgnoreDebt.Checked = False
                Me.UcAdd1.BringToFront()
                Me.txtComment.Visible = False
                MessageBox.Show("Release using ACH type will only release funds in the main account. If there are any funds in savings accounts they will need to be transferred to the main account before the release can be completed.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf optDisburse.CheckedItem.DataValue = "None" Then
                ' None needs no payout control, only the no-disburse text and a comment, which
                ' becomes the release comment.
                Me.txtNoDisburse.Visible = True
                Me.txtNoDisburse.BringToFront()

                Me.txtComment.Visible = True
                Me.txtComment.BringToFront()
                Me.lblComment.BringToFront()
                Me.lblSavingsCheckNumber.Visible = False
                Me.nmSavingsCheck.Visible = False

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid to Residents. Every path closes the BeginUpdate with EndUpdate, and the
    ''' grid is hidden when the list is empty.
    ''' </summary>
    Private Sub BindResidentGrid()

        Me.gridResidents.BeginUpdate()

        If Me.Residents.Count > 0 Then
            ' Selection is cleared before rebinding so no row stays selected for a resident that
            ' may have been removed.
            If Not Me.gridResidents.Selected Is Nothing Then
                If Me.gridResidents.Selected.Rows.Count > 0 Then
                    Me.gridResidents.Selected.Rows.Clear()
                End If
            End If

            Me.gridResidents.Visible = True
            Me.gridResidents.DataSource = Me.Residents
            Me.gridResidents.DataBind()
            Me.gridResidents.EndUpdate()

            Me.gridResidents.Refresh()
        Else
            Me.gridResidents.Visible = False
            Me.gridResidents.EndUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Adds the chosen account to the release list, but only when the selection is committed.
    ''' </summary>
    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        'Add the inmate if they are not already in the list.

        If Committed Then

            ' When closed-resident transactions are disabled, an inactive resident is refused;
            ' other entity groups and active residents are added.
            If (GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents("")) AndAlso (Entity.IsActive = False AndAlso Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident) Then
                MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            Else
                Me.Residents.DBAddToList(Entity)
                Me.BindResidentGrid()

            End If

            ' The search box is cleared and refocused after each committed pick, whether or not
            ' the resident was added.
            Me.UcAccountFind1.Clear()
            Me.UcAccountFind1.Focus()

        End If

    End Sub

    ''' <summary>
    ''' A resident needs settling when held or bail funds in the current drawer's bank account are
    ''' positive, or when savings in the savings drawer's account are positive.
    ''' </summary>
    Private Function NeedsToSettle(ByVal Resident As FinancialEntity) As Boolean
        'check to see if there is ability to pay, if an inmate needs this money to settle
        Dim MustSettle As Boolean = False

        ' Or evaluates both balance lookups even when the first is already positive.
        If Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Held, GlobalSettings.CashDrawer.BankAccountID) > 0 Or
           Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Bail, GlobalSettings.CashDrawer.BankAccountID) > 0 Then
            MustSettle = True
        End If

        ' Savings are checked only if held and bail found nothing.
        If MustSettle = False Then
            If Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, _SavingsCashDrawer.BankAccountID) > 0 Then
                MustSettle = True
            End If
        End If

        Return MustSettle
    End Function

    ''' <summary>
    ''' Runs the group release after re-reading the list, confirming settlement, validating the
    ''' payout form and finding the collection fund.
    ''' </summary>
    Private Sub cmdRelease_Click(sender As System.Object, e As System.EventArgs) Handles cmdRelease.Click
        'release remaining inmates 
        Dim GroupFunds As New FinancialEntityList
        Dim idTransactionCash As Long
        Dim idTransactionCheck As Long = 0
        Dim idReleaseTransaction As Long
        Dim Beep As Boolean = False

        Dim Resident As FinancialEntity

        Dim AvailableResidents As New FinancialEntityList 'clear out the old list and check to see if inmates from the list still have available funds.  They may have been bonded out after they were added to the list
        AvailableResidents.Clear()

        Dim t As Boolean = False

        ' Each resident is re-read from the database by EntityID into AvailableResidents, which
        ' then replaces Residents.
        For Each Resident In Residents
            AvailableResidents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)

            ' The settlement prompt applies only when the current drawer is not the configured
            ' savings drawer.
            If Not GlobalSettings.CashDrawer.CashDrawerID = GlobalSettings.UserOptions.SavingsCashDrawerID("") Then

                ' t makes the prompt appear at most once, for the first resident that needs
                ' settling. Any answer but Yes leaves the method before Residents is replaced.
                If t = False Then
                    If NeedsToSettle(Resident) Then
                        t = True
                        Dim r As DialogResult = MessageBox.Show("There are inmates that need to have funds settled.  Are you sure?", "Confirm Release", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)

                        If Not r = Windows.Forms.DialogResult.Yes Then
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Next

        Me.Residents = AvailableResidents

        ' Only Check, Cash and ACH have a form to validate; None goes straight on.
        If Not Beep Then
            'check the user control
            If optDisburse.CheckedItem.DataValue = "Check" Then
                Beep = Not Me.UcCheck1.ValidForm(GlobalSettings.CashDrawer.BankAccountID)
            ElseIf optDisburse.CheckedItem.DataValue = "Cash" Then
                Beep = Not Me.UcAdd1.ValidForm
            ElseIf optDisburse.CheckedItem.DataValue = "ACH" Then
                Beep = Not Me.UcAdd1.ValidForm
            Else
                'No Control!
            End If
        End If

        If Not Beep Then
            ' An empty list after re-reading stops here with a warning.
            If Me.Residents.Count = 0 Then
                MessageBox.Show("Please select residents to release.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.UcAccountFind1.Focus()
            Else
                'release wait form
                Dim WaitForm As New frmWait()
                WaitForm.Message = "Releasing Residents..."
                WaitForm.Show()
                WaitForm.Refresh()

                Try

                    ' The collection fund entity comes from the release group fund option. If it
                    ' is not found, the exception is caught below and shown as Release Failed.
                    GroupFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.ReleaseGroupFundEntityID(""))

                    If GroupFunds.Count < 1 Then
                        Throw New Exception("Could not locate collection fund.")
                    Else
                        'now for the interesting part, go through the list and release anyone that has
                        'money in the selected bank. 
                        Me.Residents.ActivateFilter("", "LastName ASC", DataViewRowState.CurrentRows)

                        'Now, get the user to physically select the release type. 
                        'Determine if check disbursement should be performed.
                        Dim GRR As FinancialEntity.ResidentGroupReleaseType
                        Dim Comment As String
                        Dim Disburse As Boolean = False
                        Dim cAddress As String = ""
                        Dim cIgnoreDebt As Boolean = False
                        ' The payout type selects the release type, the comment source and whether
                        ' debt is ignored. ACH and None leave ignore-debt False.
                        If optDisburse.CheckedItem.DataValue = "Check" Then
                            GRR = FinancialEntity.ResidentGroupReleaseType.CheckDisburse
                            Comment = UcCheck1.Comment

                            'If we are letting them enter addresses, then go ahead and disburse.
                            If GlobalSettings.UserOptions.CheckAgencySelect("") OrElse GlobalSettings.UserOptions.CheckAddressEntry("") Then Disburse = True

                            cIgnoreDebt = UcCheck1.IgnoreDebt

                        ElseIf optDisburse.CheckedItem.DataValue = "Cash" Then
                            GRR = FinancialEntity.ResidentGroupReleaseType.CashDisburse
                            Comment = UcAdd1.Comment
                            cIgnoreDebt = UcAdd1.IgnoreDebt
                        ElseIf optDisburse.CheckedItem.DataValue = "ACH" Then
                            GRR = FinancialEntity.ResidentGroupReleaseType.ACHDisburse
                            Comment = UcAdd1.Comment
                        Else
                            GRR = FinancialEntity.ResidentGroupReleaseType.NoDisburse
                            Comment = txtComment.Text
                        End If

                        'bill any debt.

                        Dim boolSavingsChecks As DialogResult = DialogResult.Ignore

                        Try
                            ' A single call releases every listed resident against the collection
                            ' fund, using both bank accounts, both check numbers and the address
                            ' fields. idTransactionCheck and idTransactionCash are tested after
                            ' the call to decide what to print.
                            idReleaseTransaction = FinancialEntity.ReleaseGroup(GRR, Me.Residents, GroupFunds(0), GlobalSettings.CashDrawer.BankAccountID, _SavingsCashDrawer.BankAccountID, Me.UcCheck1.CheckNumber, Me.nmSavingsCheck.Value, Me.UcCheck1.PayTo, Me.UcCheck1.PrintCheck, Comment, idTransactionCheck, idTransactionCash, "", "", Date.Now, Date.Now, Disburse, Me.UcCheck1.txtAddress1.Text & " " & Me.UcCheck1.txtAddress2.Text, Me.UcCheck1.txtCity.Text, Me.UcCheck1.txtState.Text, Me.UcCheck1.txtZipCode.Text, cAddress, Me.UcCheck1.txtStateID.Text, Me.UcCheck1.txtSSN.Text, Me.UcCheck1.PayTo, cIgnoreDebt)
                        Catch EX As ArithmeticException

                            ' Only an ArithmeticException is turned into a continue question. Yes
                            ' retries the release below with an extra True argument, and No closes
                            ' the wait form without releasing.
                            boolSavingsChecks = MessageBox.Show(EX.Message & vbCrLf & vbCrLf & "Would you like to continue the group release anyway?", "Phone Time Refund Failed", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                        End Try

                        If boolSavingsChecks = Windows.Forms.DialogResult.Yes OrElse boolSavingsChecks = Windows.Forms.DialogResult.Ignore Then

                            If boolSavingsChecks = Windows.Forms.DialogResult.Yes Then
                                'try to release
                                idReleaseTransaction = FinancialEntity.ReleaseGroup(GRR, Me.Residents, GroupFunds(0), GlobalSettings.CashDrawer.BankAccountID, _SavingsCashDrawer.BankAccountID, Me.UcCheck1.CheckNumber, Me.nmSavingsCheck.Value, Me.UcCheck1.PayTo, Me.UcCheck1.PrintCheck, Comment, idTransactionCheck, idTransactionCash, "", "", Date.Now, Date.Now, Disburse, Me.UcCheck1.txtAddress1.Text & " " & Me.UcCheck1.txtAddress2.Text, Me.UcCheck1.txtCity.Text, Me.UcCheck1.txtState.Text, Me.UcCheck1.txtZipCode.Text, cAddress, Me.UcCheck1.txtStateID.Text, Me.UcCheck1.txtSSN.Text, Me.UcCheck1.PayTo, cIgnoreDebt, True)
                            End If

                            ' Checks are printed only for Check payout with Print Check on. The
                            ' cash transaction is printed through the same call with one more True
                            ' argument.
                            If idTransactionCheck > 0 AndAlso GRR = FinancialEntity.ResidentGroupReleaseType.CheckDisburse And Me.UcCheck1.PrintCheck Then
                                PrintCheck(ViewPrintEnum.Print, idTransactionCheck, GlobalSettings.UserOptions.PrintDuplicateCheck(""), True, True)
                            End If
                            If idTransactionCash > 0 AndAlso GRR = FinancialEntity.ResidentGroupReleaseType.CheckDisburse And Me.UcCheck1.PrintCheck Then
                                PrintCheck(ViewPrintEnum.Print, idTransactionCash, GlobalSettings.UserOptions.PrintDuplicateCheck(""), True, True, True)
                            End If

                            If GlobalSettings.UserOptions.PrintOptions.PrintReleaseResidentReceipt("") Then
                                ' With savings in a separate drawer, the report's bank account
                                ' comes from the first child transaction of the release. That
                                ' needs at least one child transaction, and one report is run for
                                ' each transaction kind present. Otherwise one report is run with
                                ' bank account 0.
                                If Not GlobalSettings.CashDrawer.CashDrawerID = GlobalSettings.UserOptions.SavingsCashDrawerID("") Then
                                    Dim tranList As New TransactionList
                                    tranList.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, idReleaseTransaction)

                                    Dim cdList As New CashDrawerList
                                    cdList.DBFind(CashDrawerList.DBFindEnum.ByID, tranList.Item(0).CashDrawerID)

                                    If idTransactionCheck > 0 Then RunGroupReleaseReport(ViewPrintEnum.Print, idReleaseTransaction, cdList(0).BankAccountID)

                                    If idTransactionCash > 0 Then RunGroupReleaseReport(ViewPrintEnum.Print, idReleaseTransaction, tranList.Item(0).BankAccountID)
                                Else
                                    RunGroupReleaseReport(ViewPrintEnum.Print, idReleaseTransaction, 0)
                                End If
                            End If

                            If GlobalSettings.UserOptions.GroupReleasePrintIndividualReceipts("") Then
                                PrintReleaseGroupReceipts(ViewPrintEnum.Print, idReleaseTransaction)
                            End If

                            If GlobalSettings.UserOptions.DebtLetterAtRelease("") Then
                                ' Each resident with debt gets an individual letter, produced by
                                ' filtering Residents down to that EntityID and removing the
                                ' filter afterward.
                                For Each DebtResident As FinancialEntity In Me.Residents
                                    If DebtResident.GetTotalDebt > 0 Then
                                        Me.Residents.ActivateFilter("EntityID = " & DebtResident.EntityID, "", DataViewRowState.CurrentRows)
                                        RunDebtLetterReport(ViewPrintEnum.Print, Me.Residents)
                                        Me.Residents.DeactivateFilter()
                                    End If
                                Next
                            End If

                            ' The wait form is closed before the success message so the message is
                            ' not hidden behind it.
                            WaitForm.Close()
                            MessageBox.Show("Residents successfully released", "Residents Released", MessageBoxButtons.OK)

                            RaiseEvent ResidentsReleased()

                            'Import Residents into ICSKiosk Database
                            Try
                                If GlobalSettings.UserOptions.ICSKioskInterfaceEnabled("") Then
                                    Dim rexp As New ICSKioskResidentExport
                                    rexp.Residents = Residents
                                    ' The Residents subfolder is created under the kiosk path when
                                    ' it is missing.
                                    If Not Directory.Exists(Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath(""), "Residents")) Then
                                        Directory.CreateDirectory(Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath(""), "Residents"))
                                    End If

                                    ' The file name is the agency ID, then _inmate_, then a
                                    ' 14-digit timestamp, with an xml extension. The shared name
                                    ' keeps the literal [ICSKioskInterfacePath] token in place of
                                    ' the real path.
                                    rexp.FileName = Path.Combine(Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath(""), "Residents"),
                                                        GlobalSettings.UserOptions.ICSAgencyID("") & "_inmate_" & DateTime.Now.ToString("yyyyMMddHHmmss") & ".xml")
                                    rexp.SharedDocumentFileName = Path.Combine(Path.Combine("[ICSKioskInterfacePath]", "Residents"),
                                                        GlobalSettings.UserOptions.ICSAgencyID("") & "_inmate_" & DateTime.Now.ToString("yyyyMMddHHmmss") & ".xml")
                                    rexp.Export()
                                End If
                            Catch EX As Exception

                            End Try

                            CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
                        Else
                            WaitForm.Close()
                        End If
                    End If

                Catch EX As Exception
                    ' Any failure closes the wait form and shows the message under Release Failed.
                    WaitForm.Close()

                    MessageBox.Show(EX.Message, "Release Failed")
                Finally
                    Me.Residents.DeactivateFilter()
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the first selected grid row's resident from the list, found by the EntityID cell.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        'Delete Resident from the list 

        If Me.gridResidents.Selected.Rows.Count > 0 Then
            Dim Entity As FinancialEntity

            Entity = Me.Residents.Find(gridResidents.Selected.Rows.Item(0).Cells.Item("EntityID").Value)

            If Not Entity Is Nothing Then
                Me.Residents.Remove(Entity)
                Me.BindResidentGrid()
            Else
                MessageBox.Show("Internal error.  Could not find Resident in the list.")
            End If
        Else
            MessageBox.Show("You must select a resident to remove from the list.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Fills the list from all residents visible to the user: balances at or under an entered
    ''' maximum are added, and listed residents over it are removed.
    ''' </summary>
    Private Sub lblReleaseByBalance_Click(sender As System.Object, e As System.EventArgs) Handles lblReleaseByBalance.Click
        Dim lngMaxBalanceToInclude As Long = 0
        Dim _total As Integer = 0

        If MsgBox("This will release inmates by account balance and could result in unintentional releases.  Are you sure you want to use this option?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then

            Dim BalanceForm As New frmGetInfo
            ' Money input; for example a maximum of 5 includes balances of 0, 3 and 5 but not 6.
            BalanceForm.ShowDialog("Enter the maximum account balance. (All account balances equal to and less than this balance will be closed.)", "Enter Balance", frmGetInfo.DataType.Money)
            If BalanceForm.DialogResult = Windows.Forms.DialogResult.OK Then
                lngMaxBalanceToInclude = BalanceForm.UserInput

                Dim ResidentList As New FinancialEntityList             'holds all residents before filtering
                Dim _RestrictionList As New libLockdown.RestrictionList

                ' Users without the Restrictions right are limited to the primary resident
                ' restriction; others search with an empty restriction list.
                If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Restrictions) = False Then
                    _RestrictionList.dbfind(libLockdown.RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.PrimaryResidentRestriction(""))
                End If

                ResidentList.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, _RestrictionList, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)

                For Each ListResident As FinancialEntity In ResidentList
                    ' Primary balance in the current drawer's bank account decides inclusion.
                    If ListResident.GetPrimaryAccountBalance(GlobalSettings.CashDrawer.BankAccountID) > lngMaxBalanceToInclude Then
                        If Not Residents.Find(ListResident.EntityID) Is Nothing Then
                            Residents.Remove(ListResident)
                        End If

                    Else
                        ' _total sums the included balances; for example 3 and 0 give 3.
                        _total += ListResident.GetPrimaryAccountBalance(GlobalSettings.CashDrawer.BankAccountID)
                        Residents.DBAddToList(ListResident)

                    End If
                Next

                'the total disbursement should be greater then zero
                If _total <= 0 Then
                    If Not optDisburse.CheckedItem.DataValue = "None" Then
                        If MsgBox("The system cannot disburse a balance of $0.00 or less.  Would you like to switch the payment option to 'None'?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                            CheckItem("None")
                            UpdateDisplay()
                        End If
                    End If
                End If

            End If


        End If

        ' The grid is rebound even when the user cancels.
        BindResidentGrid()
    End Sub

    Sub picSearch_Click(sender As System.Object, e As System.EventArgs)
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

    ''' <summary>
    ''' Scans from the last item down, so if two items share a value, the later one is checked. When
    ''' nothing matches, the selection stays as it was.
    ''' </summary>
    Private Sub CheckItem(ByVal Key As String)
        'Search the option list looking for the correct data value and check it
        For x As Integer = optDisburse.Items.Count - 1 To 0 Step -1
            If optDisburse.Items(x).DataValue = Key Then
                optDisburse.CheckedIndex = x
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Users without the ChangeCheckNumber right cannot edit the savings check number. The
    ''' DesignMode test keeps GlobalSettings from being read in the designer.
    ''' </summary>
    Private Sub ucReleaseGroup2_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            If Not Me.DesignMode Then
                If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ChangeCheckNumber) = False Then
                    Me.nmSavingsCheck.Enabled = False
                End If
            End If
        Catch EX As Exception

        End Try
    End Sub
End Class
