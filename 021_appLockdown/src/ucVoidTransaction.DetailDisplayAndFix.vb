' Fills a detail panel for the transaction selected in gridTransactions, sets each grid row's
' account name and type text, and lets the user open a fix screen for selected transactions after
' screening them. Selection changes drive UpdateTransDisplay, and each view-menu item toggles its
' checked state and calls UpdateDisplay. cmdFix_Click drops selected rows on locked bank accounts
' and fully voided rows, then runs CheckSelected on each remaining transaction. Only after that
' does it open the fix screen, whose TransactionFixed and TransactionsFixed events feed results
' back through UpdateTransaction. State shared across these handlers includes the Transactions
' collection, which is indexed by grid row index, plus _DisplayPeriod, _CommentFilter and
' _fixScreen.
Imports libLockdown
Imports System.Math
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports appLockdown.modPrinting

Partial Public Class ucVoidTransaction
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rebuilds the detail panel from the first selected grid row. Every optional control is hidden
    ''' first so fields from a previously selected transaction never linger. Only the ones that fit
    ''' the new row's type and state are shown again. Any exception in the lookups is caught and
    ''' ignored, which leaves the panel in whatever partial state it had reached.
    ''' </summary>
    Private Sub UpdateTransDisplay()
        Try

            txtReceiptBack.Visible = False
            lblReceiptLabel.Visible = False
            lblReceiptNumber.Visible = False

            txtOrigNotes.Visible = False
            lblUserLabel.Visible = False
            lblUserName.Visible = False

            lblCheckLabel.Visible = False
            lblCheckNumber.Visible = False

            lblPaidByLabel.Visible = False
            lblPaidBy.Visible = False

            lblPaidToLabel.Visible = False
            lblPaidTo.Visible = False

            lblCommentLabel.Visible = False

            lblDepositor.Visible = False
            lblDepositorLabel.Visible = False
            lblCashDrawer.Visible = False
            lblCashDrawerLabel.Visible = False
            lblFullDate.Visible = False
            lblFullDateLabel.Visible = False
            lblTransferred.Visible = False
            lblTransferredLabel.Visible = False
            txtVoidComment.Visible = False
            lblVoidCommentLabel.Visible = False
            lblMoreInformation.Visible = False
            ' Resetting the more-info flag means each new selection starts with the extra
            ' information collapsed.
            _bMoreInfo = False

            ' With no selected row, every field stays hidden.
            If gridTransactions.Selected.Rows.Count > 0 Then
                txtReceiptBack.Visible = True
                lblReceiptLabel.Visible = True
                lblReceiptNumber.Visible = True
                lblReceiptNumber.Text = CStr(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                lblCommentLabel.Visible = True
                txtOrigNotes.Text = CStr(gridTransactions.Selected.Rows(0).Cells("CommentOrig").Value)
                txtOrigNotes.Visible = True
                lblUserLabel.Visible = True
                lblUserName.Visible = True
                lblMoreInformation.Visible = True

                ' The user's display name comes from a database lookup by the row's UserID, and
                ' the first returned record is used. If no user is found, the indexer fails and
                ' the Catch below ends the update early.
                Dim ul As New libLockdown.UserList
                ul.DBFind(libLockdown.UserList.DBFindEnum.ByUserID, gridTransactions.Selected.Rows(0).Cells("UserID").Value)
                lblUserName.Text = ul(0).DisplayName

                ' The check number is shown only for check-type rows.
                If gridTransactions.Selected.Rows(0).Cells("Type").Value = Transaction.TransactionType.Check Then
                    lblCheckLabel.Visible = True
                    lblCheckNumber.Visible = True
                    lblCheckNumber.Text = CStr(gridTransactions.Selected.Rows(0).Cells("DisplayCheckNumber").Value)
                End If

                ' For cash disbursements, both sides of the payment are resolved from the
                ' database, each taking the first match. PrimaryEntityID gives the paid-by label
                ' and SecEntityID gives the paid-to label.
                If gridTransactions.Selected.Rows(0).Cells("Type").Value = Transaction.TransactionType.CashDisbursement Then
                    lblPaidByLabel.Visible = True
                    lblPaidBy.Visible = True
                    lblPaidToLabel.Visible = True
                    lblPaidTo.Visible = True

                    Dim flPaidBy As New FinancialEntityList
                    Dim flPaidTo As New FinancialEntityList
                    flPaidBy.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, gridTransactions.Selected.Rows(0).Cells("PrimaryEntityID").Value)
                    lblPaidBy.Text = flPaidBy(0).DisplayName
                    flPaidTo.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, gridTransactions.Selected.Rows(0).Cells("SecEntityID").Value)
                    lblPaidTo.Text = flPaidTo(0).DisplayName
                End If

                ' The void date plus a trailing space is written first. For voided rows, the void
                ' records' non-empty comments are then appended one per line. Example: a date
                ' followed by two comments yields the date, a space, the first comment and CRLF,
                ' then the second comment and CRLF.
                txtVoidComment.Text = CStr(gridTransactions.Selected.Rows(0).Cells("DateVoided").Value & " ")
                If CBool(gridTransactions.Selected.Rows(0).Cells("IsVoided").Value) Then
                    Dim tlvoid As New TransactionList
                    Dim tvoid As New Transaction
                    ' Void records are the voids of this transaction (its OrigTransactionID);
                    ' records with empty comments are skipped.
                    tlvoid.DBFind(True, TransactionList.DBFindEnum.CheckRemitTransID, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                    If Not tlvoid Is Nothing AndAlso tlvoid.Count > 0 Then
                        For Each tvoid In tlvoid
                            If tvoid.CommentOrig.Length > 0 Then
                                txtVoidComment.Text = txtVoidComment.Text & tvoid.CommentOrig & vbCrLf
                            End If
                        Next
                    End If
                Else
                    ' Rows that are not voided clear the box, which discards the date text written
                    ' just above.
                    txtVoidComment.Text = ""
                End If
                lblFullDate.Text = CStr(gridTransactions.Selected.Rows(0).Cells("DateWritten").Value)


                ' PayableTo is shown as a transfer reference only when it is numeric and greater
                ' than zero. Zero, negative, empty or non-numeric values hide both transfer
                ' controls. For example, 57 is shown and 0 is hidden.
                If IsNumeric(gridTransactions.Selected.Rows(0).Cells("PayableTo").Value) AndAlso CLng(gridTransactions.Selected.Rows(0).Cells("PayableTo").Value) > 0 Then
                    lblTransferred.Text = CStr(gridTransactions.Selected.Rows(0).Cells("PayableTo").Value)
                    lblTransferred.Visible = True
                    lblTransferredLabel.Visible = True
                Else
                    lblTransferred.Text = ""
                    lblTransferred.Visible = False
                    lblTransferredLabel.Visible = False
                End If

                ' The cash drawer name comes from the in-memory cache rather than the database.
                ' When the row's CashDrawerID has no match, the label is blanked. DepID is typed
                ' as Object, so its Name member is resolved at run time.
                Dim DepID As Object = GlobalSettings.CashDrawerCache.Find(libLockdown.CashDrawerList.FindEnum.ByID, gridTransactions.Selected.Rows(0).Cells("CashDrawerID").Value)

                If Not IsNothing(DepID) Then
                    lblCashDrawer.Text = DepID.Name
                Else
                    lblCashDrawer.Text = ""
                End If
                lblMoreInformation.Visible = True

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each view-menu handler flips only its own checked state, then lets UpdateDisplay rebuild the
    ''' list from the new combination of checked items.
    ''' </summary>
    Private Sub mnuBills_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBills.Click
        mnuBills.Checked = Not mnuBills.Checked
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' The view label and the triangle picture both open the label's context menu at the click
    ''' point, placed relative to whichever control was clicked.
    ''' </summary>
    Private Sub lblView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblView.MouseDown
        lblView.ContextMenu.Show(lblView, New Point(e.X, e.Y))
    End Sub

    Private Sub picViewTriangle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picViewTriangle.MouseDown
        lblView.ContextMenu.Show(picViewTriangle, New Point(e.X, e.Y))
    End Sub

    Private Sub mnuChecks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChecks.Click
        mnuChecks.Checked = Not mnuChecks.Checked
        UpdateDisplay()
    End Sub

    Private Sub mnuInvoiceBills_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvoiceBills.Click
        mnuInvoiceBills.Checked = Not mnuInvoiceBills.Checked
        UpdateDisplay()
    End Sub

    Private Sub mnuMoneyReceipts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoneyReceipts.Click
        mnuMoneyReceipts.Checked = Not mnuMoneyReceipts.Checked
        UpdateDisplay()
    End Sub

    Private Sub mnuACHs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuACHs.Click
        mnuACHs.Checked = Not mnuACHs.Checked
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Runs as each row is bound. Account normally shows the primary entity. If the primary entity
    ''' is not a resident and the secondary entity is, the secondary one is shown instead.
    ''' DisplayTypeText is then taken from the matching Transactions item, relative to the chosen
    ''' entity. Example: primary is a non-resident payee and secondary is a resident, so Account
    ''' shows the resident's name.
    ''' </summary>
    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        Dim fe As FinancialEntity
        Dim clickedFE As FinancialEntity

        ' ActivateFilter narrows the shared _Entities and _SecEntities lists to one EntityID. Both
        ' filters are deactivated after use, so the next row and any other reader see the full
        ' lists again.
        _Entities.ActivateFilter("EntityID = " & CStr(e.Row.Cells("PrimaryEntityID").Value))
        If _Entities.Count > 0 Then
            fe = _Entities.Item(0)
            clickedFE = fe
            If fe.EntityGroup <> FinancialEntity.EntityGroupEnum.Resident Then
                _SecEntities.ActivateFilter("EntityID = " & CStr(e.Row.Cells("SecEntityID").Value))
                If _SecEntities.Count > 0 Then
                    fe = _SecEntities.Item(0)
                    If fe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then clickedFE = fe
                End If
            End If

            e.Row.Cells("Account").Value = clickedFE.DisplayName
            e.Row.Cells("DisplayTypeText").Value = Transactions.Find(e.Row.Cells("TransactionID").Value).DisplayType(clickedFE)
        Else
            ' When no primary entity matches, only Account is cleared, and DisplayTypeText is left
            ' as it was.
            e.Row.Cells("Account").Value = ""
        End If

        _Entities.DeactivateFilter()
        _SecEntities.DeactivateFilter()

        ' Every row flagged IsVoided is drawn in red, whether or not its cleared amount is zero.
        If e.Row.Cells("IsVoided").Value = True Then
            e.Row.CellAppearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Closes this screen through the parent form's display stack. ParentForm must be a Form1 for
    ''' the cast to succeed.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Decides whether one transaction may go to the fix screen, and a False result stops
    ''' cmdFix_Click from opening it. A debit-release cash disbursement has its live card balance
    ''' compared with the written amount. Other transactions with a positive Tag are refused when
    ''' their first detail record already has a remittance transaction. A transaction that is voided
    ''' with zero cleared amount only triggers a message, and the function returns at once.
    ''' </summary>
    Private Function CheckSelected(ByVal Transaction As Transaction) As Boolean
        Dim bReturn As Boolean = True
        If Transaction.IsVoided And Transaction.ClrAmount = 0 Then
            MsgBox("The transaction " & Transaction.TransactionID & " has already been completely voided.")
            Return bReturn
        End If

        ' Loads the debit release for this transaction and the entity named on it. When
        ' DebitDemoMode is on, the whole balance check is skipped.
        If Transaction.Type = Transaction.TransactionType.CashDisbursement And Transaction.BillType = Transaction.BillTypeEnum.DebitRelease Then
            Dim dlr As New DebitReleaseList
            dlr.DBFind(True, DebitReleaseList.DBFindEnum.ByTransactionID, Transaction.TransactionID)
            If dlr.Count > 0 Then
                Dim release As DebitRelease
                Dim fel As New FinancialEntityList
                Dim fe As FinancialEntity
                Dim nlBalance As Long = 0
                release = dlr.Item(0)
                fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, release.EntityID)
                fe = fel.Item(0)
                Try

                    ' The balance is read by proxy name through the tokenized card service when a
                    ' proxy name exists. Otherwise, when a card GUID exists, a cardless account
                    ' inquiry fills nlBalance by reference. With neither, nlBalance stays 0.
                    If GlobalSettings.UserOptions.DebitDemoMode = False Then
                        If release.ProxyName.Length > 0 Then
                            nlBalance = DebitCardsTokenized.GetCardBalanceLong(release.ProxyName)
                        ElseIf release.CardGUID.Trim.Length > 0 Then
                            libDebitCards.ModGeneral.AccountInquiryCardless(CType(GlobalSettings.UserOptions.DebitCardLibrary, libDebitCards.ModGeneral.DebitLibrary), release.CardGUID, Me.Name, nlBalance, GlobalSettings.UserOptions.TransysaANI, GlobalSettings.UserOptions.TransysaAgentNumber, GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.DebitCode, GlobalSettings.UserOptions.CreditCardSiteCode, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(modMisc.GetCreds()))
                        Else
                            MsgBox("The transaction " & Transaction.TransactionID & " cannot be voided.", MsgBoxStyle.Information)
                        End If

                        ' Any difference between the card balance and the original WriteAmount
                        ' blocks the fix, and this branch returns False. Example: a release of
                        ' 5000 with 4800 still on the card is refused.
                        If nlBalance <> Transaction.WriteAmount AndAlso GlobalSettings.UserOptions.DebitDemoMode = False Then
                            MsgBox("The transaction " & Transaction.TransactionID & " cannot be voided because the amount of the card differs from the amount originally released.  Please use the 'Receive Money' option to take money off of this card.")
                            Dim sl As New FinancialEntityList
                            sl.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, Transaction.SecEntityID)
                            If sl.Count > 0 Then
                                Dim s As FinancialEntity = sl.Item(0)

                                Try
                                    ' The mis-load process requires all of the following: the user
                                    ' has debit-card access, the transaction is not yet voided,
                                    ' and both entities were loaded. It also needs a Yes answer
                                    ' and a password that matches a fixed string after trimming
                                    ' and upper-casing.
                                    If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.DebitCards) = True AndAlso Transaction.IsVoided = False AndAlso (Not fe Is Nothing) AndAlso (Not s Is Nothing) Then
                                        Dim res2 As MsgBoxResult = MsgBox("Would you like to begin the Debit Card Mis-Load Process?" & Environment.NewLine & Environment.NewLine & "This function should only be used by Contoso Support.", MsgBoxStyle.YesNo)
                                        If res2 = MsgBoxResult.Yes Then
                                            Dim pin2 As String = ""
                                            pin2 = modGeneral.GetPasswordWithDefaultPrompt()
                                            If pin2.Trim.ToUpper = "SUPPORT_PASSWORD_PLACEHOLDER" Then
                                                ' The secondary entity is temporarily set to
                                                ' NotHoused, and site funds are reloaded before the
                                                ' bill form opens. The Finally block below sets it
                                                ' back to None and reloads again, whether the
                                                ' process completes, is declined or throws.
                                                s.ResidentSubGroup = FinancialEntity.ResidentSubGroups.NotHoused
                                                s.DBUpdate()
                                                GlobalSettings.LoadSiteFunds()
                                                Dim nf As New frmInmateBill()
                                                nf.SingleEntry = True
                                                nf.HideFixButton = True
                                                nf.SetPrimaryEntity(s, True)
                                                nf.UcBill1.PayEntity = fe
                                                nf.UcBill1.Disable_ucPayAccount = True
                                                nf.Comment = "Debit Card Mis-Load, returning balance due to technical error."
                                                nf.Amount = Transaction.WriteAmount
                                                nf.ShowDialog(Me)
                                                ' Only a saved bill marks the original transaction
                                                ' voided with a cleared amount of 0. After that, an
                                                ' ACH-only add-money form for the same amount may
                                                ' open, the grid row is refreshed, and the list is
                                                ' reloaded when the Today period is shown.
                                                If nf.SaveClicked Then
                                                    Transaction.IsVoided = True
                                                    Transaction.ClrAmount = 0
                                                    Transaction.DBUpdate()
                                                    Dim res3 As MsgBoxResult = MsgBox("Did the Card Company initiate this void/refund?" & Environment.NewLine & Environment.NewLine & "This function should only be used by Contoso Support.", MsgBoxStyle.YesNo)
                                                    If res3 = MsgBoxResult.Yes Then
                                                        Dim nf2 As New frmAdd
                                                        nf2.SingleEntry = True
                                                        nf2.HideFixButton = True
                                                        nf2.SetPrimaryEntity(s, True)
                                                        nf2.UcAdd1.Amount = Transaction.WriteAmount
                                                        nf2.UcAdd1.Disable_cmbType = True
                                                        nf2.UcAdd1.ResetAmountAndComment = False
                                                        nf2.UcAdd1.OnlyACHOption()
                                                        nf2.ShowDialog(Me)
                                                    End If
                                                    UpdateTransaction(Transaction)
                                                    If _DisplayPeriod = DisplayPeriodEnum.Today Then
                                                        LoadTransactions()
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Else
                                        If Transaction.IsVoided = True Then
                                            MsgBox("This transaction has already been completely voided.")
                                        End If
                                    End If
                                Catch ex2 As Exception
                                    MsgBox("There was a problem with the Debit Card Mis-Load Process: " & ex2.Message & " on transaction " & Transaction.TransactionID & ".")
                                    bReturn = False
                                Finally
                                    s.ResidentSubGroup = FinancialEntity.ResidentSubGroups.None
                                    s.DBUpdate()
                                    GlobalSettings.LoadSiteFunds()
                                End Try
                            End If
                            ' Every path through the balance-mismatch branch ends here with False,
                            ' including a completed mis-load, so the fix screen is not opened for
                            ' this transaction.
                            bReturn = False
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("There was a problem voiding this debit card: " & ex.Message & " on transaction " & Transaction.TransactionID & ".")
                    bReturn = False
                End Try
            End If
        ElseIf Transaction.Tag > 0 Then
            Dim trdl As New TransactionDetailList
            trdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Transaction.TransactionID)
            If trdl.Count > 0 Then
                Dim trd As TransactionDetail = trdl.Item(0)
                ' A detail already tied to a remittance transaction cannot be fixed until the
                ' check it was remitted on is voided.
                If trd.RemittanceTransID > 0 Then
                    MsgBox("The transaction " & Transaction.TransactionID & " has already been remitted and can not be voided until the check it was remitted on is voided.", MsgBoxStyle.Information)
                    bReturn = False
                End If
            End If
        End If

        Return bReturn
    End Function

    ''' <summary>
    ''' Builds the list to fix from all selected rows, mapping each row's grid index into the
    ''' Transactions collection. Rows whose written date is before their bank account's lock date
    ''' are removed. Rows that are voided with zero cleared amount are also removed, and each of the
    ''' two cases shows one message.
    ''' </summary>
    Private Sub cmdFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFix.Click
        Dim rowIndex As Integer
        Dim Transaction As Transaction
        Dim TransactionList As New TransactionList
        Dim bSelected As Boolean

        If gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("First click on the transaction you want to fix.")
        Else
            Dim Removals As New ArrayList()
            Dim Counter As Integer = 0
            Dim anyVoided As Boolean = False
            Dim anyLocked As Boolean = False
            Dim rowBad As Boolean = False
            Dim baList As New BankAccountList
            ' All bank accounts are loaded once, so each row's lock date is found in memory rather
            ' than by a query per row.
            baList.DBFind(BankAccountList.DBFindEnum.All, "gimme dem accounts")

            For rowIndex = 0 To gridTransactions.Selected.Rows.Count - 1
                TransactionList.Add(Transactions.Item(gridTransactions.Selected.Rows(rowIndex).Index))
                rowBad = False
                If TransactionList.Item(rowIndex).DateWritten < baList.Find(BankAccountList.FindEnum.ByID, TransactionList.Item(rowIndex).BankAccountID).DateLocked Then
                    anyLocked = True
                    rowBad = True
                End If
                If TransactionList.Item(rowIndex).IsVoided And TransactionList.Item(rowIndex).ClrAmount = 0 Then
                    anyVoided = True
                    rowBad = True
                End If
                If rowBad Then
                    Removals.Add(rowIndex)
                End If
            Next

            If Removals.Count > 0 Then
                ' Indices are removed from highest to lowest so that each removal leaves the
                ' positions still to be removed unchanged. Example: removing 1 before 3 in
                ' ascending order would shift the item at 3 to 2 and delete the wrong one.
                For Counter = Removals.Count - 1 To 0 Step -1
                    TransactionList.RemoveAt(Removals(Counter))
                Next
            End If

            If anyVoided Then
                MsgBox("One or more transactions has already been completely voided and was removed from the selection.")
            End If

            If anyLocked Then
                MsgBox("One or more transactions was processed on a bank account that has been locked and was removed from the selection.")
            End If
        End If

        ' CheckSelected runs on each remaining transaction, and the first False stops the loop.
        ' When nothing was selected, the list is empty and bSelected keeps its default of False,
        ' so no fix screen opens.
        For Each Transaction In TransactionList
            bSelected = CheckSelected(Transaction)
            If bSelected = False Then
                Exit For
            End If
        Next

        If bSelected Then
            ' The fix screen opens with the filtered list only when the checks passed. The
            ' returned screen is kept in _fixScreen so that its events reach the handlers below.
            If TransactionList.Count < 1 Then
                MsgBox("There are no fixable transactions selected.")
            Else
                _fixScreen = CType(ParentForm, Form1).ShowFixTransactionsScreen(TransactionList)
            End If
        End If
        ' The list is redrawn whether or not the fix screen was opened.
        UpdateDisplay()
    End Sub

    Private Sub mnuCashDisburse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCashDisburse.Click
        mnuCashDisburse.Checked = Not mnuCashDisburse.Checked
        UpdateDisplay()
    End Sub

    Private Sub mnuReleases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReleases.Click
        mnuReleases.Checked = Not mnuReleases.Checked
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Fix-screen events can arrive after this control has been closed. Checking whether the grid
    ''' is disposed avoids updating controls that no longer exist.
    ''' </summary>
    Private Sub TransactionFixed(ByVal Transaction As Transaction) Handles _fixScreen.TransactionFixed
        If gridTransactions.IsDisposed Then Exit Sub
        UpdateTransaction(Transaction)
    End Sub

    ''' <summary>
    ''' Applies each fixed transaction from a batch fix to its grid row in turn.
    ''' </summary>
    Private Sub TransactionsFixed(ByVal TransactionList As TransactionList) Handles _fixScreen.TransactionsFixed
        If gridTransactions.IsDisposed Then Exit Sub
        Dim Transaction As Transaction
        For Each Transaction In TransactionList
            UpdateTransaction(Transaction)
        Next
    End Sub

    ''' <summary>
    ''' Opens the receipt for the first selected row in view mode, found by that row's index into
    ''' the Transactions collection.
    ''' </summary>
    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click

        Dim rptReceipt As New rptTransReceipt
        Dim tl As New TransactionList
        Dim Transaction As Transaction
        Dim fel As New FinancialEntityList

        If gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("First click on the transaction you want to view.")
            Exit Sub
        End If

        Transaction = Transactions.Item(gridTransactions.Selected.Rows(0).Index)
        PrintReceipt(ViewPrintEnum.View, Transaction.TransactionID, False, True)
    End Sub
    ''' <summary>
    ''' Each selection change rebuilds the detail panel.
    ''' </summary>
    Private Sub gridTransactions_AfterSelectChange(sender As Object, e As AfterSelectChangeEventArgs) Handles gridTransactions.AfterSelectChange

        UpdateTransDisplay()

    End Sub
    Private Sub mnuOpens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpens.Click
        mnuOpens.Checked = Not mnuOpens.Checked
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' The current filter is offered as the default, so pressing OK unchanged keeps it. Cancel
    ''' returns an empty string, which clears the comment filter before UpdateDisplay applies it.
    ''' </summary>
    Private Sub picFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFilter.Click
        _CommentFilter = InputBox("Enter a comment to search for.", , _CommentFilter)
        If _CommentFilter Is Nothing Then _CommentFilter = ""
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Reports on the currently loaded Transactions collection, so the printout covers exactly what
    ''' is loaded for this screen.
    ''' </summary>
    Private Sub picPrintList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrintList.Click
        RunGenericTransactionsReport(ViewPrintEnum.View, Transactions)
    End Sub

    ''' <summary>
    ''' Choosing specified dates only changes the period and redraws. Data for the chosen range is
    ''' loaded by the Refresh button.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpecifyDates.Click
        _DisplayPeriod = DisplayPeriodEnum.SpecifyDates
        UpdateDisplay()
    End Sub

    Private Sub DateValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged, dtEndDate.ValueChanged
    End Sub

    ''' <summary>
    ''' Refresh does nothing outside the specify-dates period. A range longer than 365 days asks for
    ''' confirmation with Cancel as the default, and only Yes loads the data. Example: January 1 to
    ''' January 2 of the next, non-leap year spans 366 days, so the prompt appears.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        If _DisplayPeriod <> DisplayPeriodEnum.SpecifyDates Then Exit Sub
        Dim loadOK As Boolean = True
        If (CDate(dtEndDate.Value)).Subtract(CDate(dtStartDate.Value)).TotalDays > 365 Then
            loadOK = (MessageBox.Show("This may return a large amount of data and cause poor performance.  Are you sure?", "", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3) = System.Windows.Forms.DialogResult.Yes)
        End If
        If loadOK Then
            LoadTransactions()
            UpdateDisplay()
        End If


    End Sub
End Class
