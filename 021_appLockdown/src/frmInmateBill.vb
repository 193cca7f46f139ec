' Bills one account, either a resident or a site fund, and credits a chosen pay-to account. The
' charged account is PrimaryEntity from the base transaction form, and the pay-to account, amount,
' comment and tag come from the bill control. SaveForm runs ValidForm, checks any restriction
' between the two accounts, picks a bill type and posts through BillInternal. Bills paid to the
' phone card fund go through a card selection dialog inside a database transaction. After posting,
' the form prints a receipt, prints a debt report when an active payment plan exists, and resets.
' Repeat bills are saved per user, and picking one refills the bill control.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmInmateBill
    Inherits frmTransactionEntry



    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Icon = My.Resources.NoteIcon
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Comment and Amount pass straight through to the bill control, so the form keeps no copy and
    ''' always reflects what the control shows.
    ''' </summary>
    Public Property Comment() As String
        Get
            Return UcBill1.Comment
        End Get
        Set(ByVal Value As String)
            UcBill1.Comment = Value
        End Set
    End Property

    Public Property Amount() As Long
        Get
            Return UcBill1.Amount
        End Get
        Set(ByVal Value As Long)
            UcBill1.Amount = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs when a new charged account is chosen. It hands the account to the bill control and
    ''' focuses that control only when Committed is true. For an account with a positive ID, it
    ''' loads all of that account's transactions from the last seven days into the status panel. Any
    ''' exception is swallowed, which leaves the panel as it was.
    ''' </summary>
    Protected Overrides Sub AfterNewInmate(ByVal Committed As Boolean)
        Try
            Me.UcBill1.Entity = Me.PrimaryEntity
            If Committed Then Me.UcBill1.Focus()
            If Not Me.PrimaryEntity Is Nothing Then
                If Me.PrimaryEntity.EntityID > 0 Then
                    Dim recent As New TransactionList
                    ' The window ends now and starts seven days earlier, so at noon on the 10th it
                    ' covers noon on the 3rd through noon on the 10th.
                    recent.DBFind(TransactionList.DBFindEnum.ByEntityID_ALL, Me.PrimaryEntity.EntityID, 0, Date.Now.AddDays(-7), Now)
                    Me.UcInmateStatus1.DisplayTransaction = recent
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each check runs only while Done is False, so only the first failing check shows a message.
    ''' The order matters because the later checks dereference PrimaryEntity, which the first check
    ''' guarantees is set. The method returns True only if no check set Done. An exception is logged
    ''' and counts as a failure.
    ''' </summary>
    Protected Overrides Function ValidForm() As Boolean
        Dim RetVal As Boolean = False
        Dim Done As Boolean = False

        Try
            If Not Done Then
                If Me.PrimaryEntity Is Nothing Then
                    MsgBox("Please select an account.", MsgBoxStyle.Exclamation, "No Account Selected")
                    Done = True
                Else
                    ' An ID below 1, for example 0, is treated the same as having no account
                    ' selected.
                    If Me.PrimaryEntity.EntityID < 1 Then
                        MsgBox("Please select an account.", MsgBoxStyle.Exclamation, "No Account Selected")
                        Done = True
                    End If
                End If

            End If

            ' The bill control runs its own checks next, and shows its own messages when they
            ' fail.
            If Not Done Then Done = Not Me.UcBill1.ValidForm

            If Not Done Then
                ' Charging and paying the same account is refused by comparing entity IDs.
                If Me.PrimaryEntity.EntityID = Me.UcBill1.PayEntity.EntityID Then
                    MsgBox("Please select different accounts for billing.", MsgBoxStyle.Exclamation, "Duplicate Accounts")
                    Done = True
                End If
            End If

            If Not Done Then
                ' A site fund needs a bank account, and the amount must not exceed the fund's
                ' balance in that bank account. The over/short entity, the gift card entity and
                ' any account with AllowNegativeBalance are exempt. For example, with a balance of
                ' 500 and an amount of 700, the bill is refused unless one of these exemptions
                ' applies.
                If Me.PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund Then
                    If Me._BankAccount Is Nothing Then
                        MessageBox.Show("You must select a bank account.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Done = True
                    End If

                    If Not Done Then
                        If Not Me._BankAccount Is Nothing Then
                            If Me.UcBill1.Amount > Me.PrimaryEntity.GetPrimaryAccountBalance(CType(Me._BankAccount.BankAccountID, Integer)) Then
                                'Shortcircuit for OverShort and GiftCards, or other accounts that are allowed to have a negative balance
                                If Not Me.PrimaryEntity.EntityID = GlobalSettings.UserOptions.OverShortEntityID AndAlso Not Me.PrimaryEntity.EntityID = GlobalSettings.UserOptions.GiftCardEntityID AndAlso Not Me.PrimaryEntity.AllowNegativeBalance Then
                                    MsgBox("There are insufficient funds in the account for this transaction.", MsgBoxStyle.Exclamation)
                                    Done = True
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Not Done Then
                ' For a resident, the balance is checked here only when the pay-to account is
                ' cash-only. Otherwise this check lets the amount exceed the balance.
                If Me.PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    If Me.UcBill1.PayEntity.CashOnlySales Then
                        If Me.UcBill1.Amount > Me.PrimaryEntity.GetPrimaryAccountBalance(CType(Me._BankAccount.BankAccountID, Integer)) Then
                            MsgBox("There are insufficient funds in the account for this cash-only transaction.", MsgBoxStyle.Exclamation)
                            Done = True
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBoxLog("Error Validating", ErrorMsgType.ErrorMsg, _
                "Try saving this transaction again in a few minutes.  If the problem persists, contact technical support.", _
                "There has been an error validating the information." & vbCrLf & ex.Message)
            Done = True
        End Try

        If Done Then
            RetVal = False
        Else
            RetVal = True
        End If
        Return RetVal
    End Function

    Protected Overrides Sub ResetForm()
        Try
            Me.UcBill1.ResetForm()
            MyBase.ResetForm()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False in these cases: validation fails, a restriction blocks the bill, the user
    ''' declines, the card dialog is cancelled, or posting or printing throws. It returns True only
    ''' after the bill is posted and the form is reset.
    ''' </summary>
    Protected Overrides Function SaveForm() As Boolean
        Dim TransactionID As Long
        Dim DisplayNSF As Boolean = False
        Dim RestrictionFund As libLockdown.RestrictionFund


        Try
            ' Validation is repeated here, so a save never posts input that has not been checked.
            If Not Me.ValidForm Then Return False

            ' Restrictions are looked up only for residents. For any other group RestrictionFund
            ' stays Nothing, and the bill goes ahead without a restriction check.
            If Me.PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                RestrictionFund = libLockdown.RestrictionCheck.GetRestrictionFund(Me.PrimaryEntity, Me.UcBill1.PayEntity)
            End If

            ' DisplayNSF acts as permission to proceed. It stays False when the restriction
            ' forbids billing or the user answers No or Cancel. It becomes True when the
            ' restriction is not active today, when the user confirms a warning, or when neither
            ' NoBilling nor BillWarning is set.
            If Not RestrictionFund Is Nothing Then
                Dim text As New RestrictionList
                ' The restriction record is loaded by RestrictionID for its name and active-today
                ' state, and only its first row is used.
                text.dbfind(RestrictionList.DBFindEnum.ByID, RestrictionFund.RestrictionID)
                If text(0).IsActiveToday Then
                    If RestrictionFund.NoBilling Then
                        MessageBox.Show("This resident is marked " & _
                                        text(0).Name & " and is not allowed to be billed from this fund.", _
                                        "Billing Not Allowed", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        DisplayNSF = False
                    Else
                        If RestrictionFund.BillWarning Then
                            If MessageBox.Show("This resident is marked " & _
                                               text(0).Name & ".  Are you sure you want to bill?", _
                                               "Confirm Bill", _
                                               MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                                DisplayNSF = True
                            End If
                        Else
                            DisplayNSF = True
                        End If
                    End If
                Else
                    DisplayNSF = True
                End If

            End If

            If RestrictionFund Is Nothing OrElse DisplayNSF = True Then
                Try
                    ' The bank account ID is converted to Integer once, then reused for the
                    ' balance check and for every BillInternal call.
                    Dim ident As Integer = CInt(Me._BankAccount.BankAccountID)
                    Dim BillTypeID As Transaction.BillTypeEnum
                    ' The bill type takes the first matching case. The gift card entity gives
                    ' GiftCardDeposit, and the resident worker fund gives ResidentWorkerBill. A
                    ' resident billed to pay a resident gives
                    ' InmateOrRestrictionFundToInmateOrRestrictionFund. Everything else is
                    ' SalesFees.
                    If Me.PrimaryEntity.EntityID = GlobalSettings.UserOptions.GiftCardEntityID Then
                        BillTypeID = Transaction.BillTypeEnum.GiftCardDeposit
                    ElseIf Me.PrimaryEntity.EntityID = GlobalSettings.UserOptions.ResidentWorkerFundID Then
                        'Billed directly from Resident Worker Fund
                        BillTypeID = Transaction.BillTypeEnum.ResidentWorkerBill
                    ElseIf Me.PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident And Me.UcBill1.PayEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                        BillTypeID = Transaction.BillTypeEnum.InmateOrRestrictionFundToInmateOrRestrictionFund
                    Else
                        BillTypeID = Transaction.BillTypeEnum.SalesFees
                    End If

                    ' The manual-bill phone card fund wins when it is above zero, and otherwise
                    ' the general phone card fund is used. For example, ManualBillPhoneCardFund 0
                    ' with PhoneCardFund 42 gives Fund 42.
                    Dim Fund As Long = 0
                    If GlobalSettings.UserOptions.ManualBillPhoneCardFund > 0 Then
                        Fund = GlobalSettings.UserOptions.ManualBillPhoneCardFund
                    Else
                        Fund = GlobalSettings.UserOptions.PhoneCardFund
                    End If
                    Dim PaymentPlanCreated As Boolean = False
                    Dim pp As PaymentPlan
                    ' For an inactive resident with payment plans enabled, an existing active plan
                    ' is looked up. Nothing is created here: PaymentPlanCreated only records that
                    ' a plan was found, and that triggers the additional debt report after
                    ' posting.
                    If GlobalSettings.UserOptions.PaymentPlansEnabled AndAlso Me.PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso Me.PrimaryEntity.IsActive = False Then
                        pp = Me.PrimaryEntity.GetActivePaymentPlan
                        If pp Is Nothing Then

                        Else
                            PaymentPlanCreated = True
                        End If
                    End If
                    ' The phone card path needs all three of these: the pay-to is the phone card
                    ' fund, a phone card group is configured, and either the balance covers the
                    ' amount or the pay-to is not cash-only. Because And does not short-circuit,
                    ' the balance is queried even when the pay-to is some other fund. For example,
                    ' a balance of 300, an amount of 500 and a cash-only pay-to falls through to
                    ' the regular bill.
                    If Me.UcBill1.PayEntity.EntityID = Fund And GlobalSettings.UserOptions.PhoneCardGroup <> "" And (Me.PrimaryEntity.GetPrimaryAccountBalance(ident) >= Me.UcBill1.Amount OrElse Me.UcBill1.PayEntity.CashOnlySales = False) Then
                        'Billing from phone card fund
                        Try
                            ' The bill and the card properties share one database transaction.
                            ' Cancelling the dialog rolls it back and returns False. An exception
                            ' rolls it back and rethrows to the handler below, which shows the
                            ' message.
                            GlobalSettings.Database.JoinTransaction()
                            Using frmPhoneCard As New frmPhoneCardSelection
                            frmPhoneCard._Resident = Me.PrimaryEntity
                            frmPhoneCard._Value = Me.UcBill1.Amount
                            frmPhoneCard._Comment = Me.UcBill1.Comment

                            If frmPhoneCard.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                                ' The dialog can edit the comment, so its text is copied back
                                ' before posting and ends up on the bill.
                                Me.UcBill1.Comment = frmPhoneCard._Comment
                                ' The taxed overload is used when the pay-to collects sales tax
                                ' and the charged account is a resident. It passes the pay-to's
                                ' tax-in-price flag and tax percent.
                                If Me.UcBill1.PayEntity.CollectSalesTax And Me.PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                                    TransactionID = Me.PrimaryEntity.BillInternal(Nothing, Me.UcBill1.PayEntity, 0, Me.UcBill1.Amount, Me.UcBill1.Comment, 8, ident, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, False, False, Me.UcBill1.PayEntity.SalesTaxInPrice, Me.UcBill1.PayEntity.SalesTaxPercent, 0, False, False, Nothing, 0, Me.UcBill1.TagID)
                                Else
                                    TransactionID = Me.PrimaryEntity.BillInternal(Nothing, Me.UcBill1.PayEntity, Me.UcBill1.Amount, Me.UcBill1.Comment, BillTypeID, ident, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True, True, Nothing, 0, Me.UcBill1.TagID)
                                End If
                            Else
                                GlobalSettings.Database.RollbackTransaction()
                                Return False
                            End If

                            ' Each property staged by the card dialog is saved with the new
                            ' TransactionID, which ties it to the bill. This happens before the
                            ' dialog is disposed and before the commit.
                            For Each rp As ResidentProperty In frmPhoneCard._TempPropertyList
                                rp.UpdateProperty(False, TransactionID)
                            Next
                            End Using

                            GlobalSettings.Database.CommitTransaction()

                        Catch ex As Exception
                            GlobalSettings.Database.RollbackTransaction()
                            Throw
                        End Try
                    Else
                        'Regular bill
                        If Me.UcBill1.PayEntity.CollectSalesTax And Me.PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                            ' Same overload choice as the phone card path, but with no database
                            ' transaction around it. The untaxed call differs from the phone card
                            ' one only in two Boolean arguments: False, False here against True,
                            ' True there.
                            TransactionID = Me.PrimaryEntity.BillInternal(Nothing, Me.UcBill1.PayEntity, 0, Me.UcBill1.Amount, Me.UcBill1.Comment, 8, ident, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, False, False, Me.UcBill1.PayEntity.SalesTaxInPrice, Me.UcBill1.PayEntity.SalesTaxPercent, 0, False, False, Nothing, 0, Me.UcBill1.TagID)
                        Else
                            TransactionID = Me.PrimaryEntity.BillInternal(Nothing, Me.UcBill1.PayEntity, Me.UcBill1.Amount, Me.UcBill1.Comment, BillTypeID, ident, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, False, False, Nothing, 0, Me.UcBill1.TagID)
                        End If
                    End If
                    ' An exception while printing lands in the same handler as a posting failure.
                    ' In that case SaveForm returns False and the form is not reset.
                    PrintReceipt(ViewPrintEnum.Print, TransactionID, False, False)
                    If PaymentPlanCreated Then RunAdditionalDebtAddedReport(ViewPrintEnum.Print, Me.PrimaryEntity, CInt(TransactionID), pp)

                Catch ex As Exception

                    ' NSFException is matched by its exact type. ZeroBookingIDException is matched
                    ' on the base exception, so it is caught even when wrapped. The sales tax hint
                    ' is added only when tax is charged on top of the price.
                    If ex.GetType Is GetType(NSFException) Then
                        If Me.UcBill1.PayEntity.CollectSalesTax And Not Me.UcBill1.PayEntity.SalesTaxInPrice Then
                            MessageBox.Show("There are insufficient funds to complete the transaction." & vbCrLf & "It is possible sales tax is causing the bill to exceed the resident's balance.", "Lockdown", MessageBoxButtons.OK)
                        Else
                            MessageBox.Show("There are insufficient funds to complete the transaction.", "Lockdown", MessageBoxButtons.OK)
                        End If
                    ElseIf TypeOf ex.GetBaseException Is ZeroBookingIDException Then
                        MsgBoxLog("Error Saving Transaction", ErrorMsgType.ErrorMsg, _
                                    "The resident mentioned below has an invalid BookingID." & vbCrLf & vbCrLf & _
                                    "You, or a Lockdown Administrator, need to correct the BookingID in either your LANDAVEL or on the resident's account page.", ex.Message)
                    Else
                        MsgBoxLog("Error Saving Transaction", ErrorMsgType.ErrorMsg, _
                                    "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
                    End If
                    ' Every failure returns without resetting, so the user's entries stay on the
                    ' form for another try.
                    Return False
                End Try
            Else
                ' This is reached when a restriction blocks the bill or the user did not confirm
                ' it.
                Return False
            End If

            ' When the base form's ShowGiftCardNumberEntry flag is set, a detail entry dialog
            ' opens for the transaction just posted.
            If ShowGiftCardNumberEntry Then
                Dim giftCardNumberEntry As New frmCreateInterfaceTransactionDetail
                giftCardNumberEntry.TransactionID = TransactionID
                giftCardNumberEntry.ShowDialog(Me)
            End If


            ' Runs only after a successful post. It clears the bill control first and then the
            ' base form.
            Me.ResetForm()


        Catch ex As Exception
            MsgBoxLog("Error Saving Transaction", ErrorMsgType.ErrorMsg, _
                        "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Replaces the recent-transactions list in the status panel with the bill control's similar
    ''' bills. Errors are swallowed.
    ''' </summary>
    Private Sub UcCheck1_DisplaySimilarBills() Handles UcBill1.DisplaySimilarBills
        Try
            Me.UcInmateStatus1.DisplayTransaction = Me.UcBill1.SimilarBills
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Function ShowHelp() As Boolean
        Dim HelpURL As New System.Diagnostics.Process
        HelpURL.StartInfo.FileName = "http://help.vendor.example/help/ResidentBilling.swf"
        HelpURL.Start()
        Me.Close()
    End Function


    ''' <summary>
    ''' Opens the main form's fix screen filtered to bill transactions.
    ''' </summary>
    Protected Overrides Function ShowFix() As Boolean
        Dim TF As New TFGlobals
        TFGlobals.MainForm.ShowFixScreen(Transaction.TransactionType.Bill)
    End Function

    ''' <summary>
    ''' Fills in the default comment from user options only when the comment is empty or whitespace.
    ''' Site funds appear in the account picker only when the picker is enabled and the user has the
    ''' FundBilling permission. Repeat bills load last.
    ''' </summary>
    Private Sub frmInmateBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.UcBill1.Comment.Trim.Length < 1 Then Me.UcBill1.Comment = GlobalSettings.UserOptions.TransBillComment
        If Me.UcInmateFindDropdown1.Enabled Then
            If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FundBilling) Then
                Me.UcInmateFindDropdown1.ShowSiteFunds = True
            Else
                Me.UcInmateFindDropdown1.ShowSiteFunds = False
            End If
        End If
        LoadRepeatBills()
    End Sub

    ''' <summary>
    ''' Runs when the pay-to account changes. If a site fund other than the gift card entity or the
    ''' resident worker fund is set to pay a resident, a warning pops up. After the global flag is
    ''' set, later cases show nothing.
    ''' </summary>
    Private Sub UcBill1_AfterNewInmate(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcBill1.AfterNewInmate
        Try
            If Not PrimaryEntity Is Nothing And Not Entity Is Nothing Then
                If PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund And Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    If PrimaryEntity.EntityID <> GlobalSettings.UserOptions.GiftCardEntityID AndAlso PrimaryEntity.EntityID <> GlobalSettings.UserOptions.ResidentWorkerFundID Then
                        'Billing TO a resident from bank account
                        If Not GlobalSettings.DisableMoneyTransferWarning Then
                            MsgBoxLog("Money Transfer", ErrorMsgType.PopupWarning, "", "This will transfer money to the resident's account.  If you want the fund to be paid, set the fund as the Pay To account.")
                            GlobalSettings.DisableMoneyTransferWarning = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region "Repeat Bills"

    ''' <summary>
    ''' The current user's saved repeat bills. The list is reloaded on form load and after every
    ''' edit dialog.
    ''' </summary>
    Private _RepeatBills As SavedTransactionList

    Private Sub LoadRepeatBills()
        _RepeatBills = New SavedTransactionList
        _RepeatBills.DBFind(SavedTransactionList.DBFindEnum.ByUserID, GlobalSettings.CurrentUser.UserID)
        DisplayRepeatBills()
    End Sub

    ''' <summary>
    ''' Index 0 is always a placeholder whose DataValue is Nothing. The selection handlers therefore
    ''' treat only an index above 0 as a real repeat bill.
    ''' </summary>
    Private Sub DisplayRepeatBills()
        cmbRepeatBills.Items.Clear()
        Dim item As New Infragistics.Win.ValueListItem
        item.DisplayText = "(Select a Repeat Bill)"
        item.DataValue = Nothing
        cmbRepeatBills.Items.Add(item)

        ' An empty filter keeps every current row, sorted by name in ascending order.
        _RepeatBills.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        For Each saved As SavedTransaction In _RepeatBills
            item = New Infragistics.Win.ValueListItem
            item.DisplayText = saved.Name
            item.DataValue = saved
            cmbRepeatBills.Items.Add(item)
        Next
        cmbRepeatBills.SelectedIndex = 0
    End Sub

    Private Sub lblRepeatBills_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRepeatBills.Click
        RepeatBillDropdown()
    End Sub

    ''' <summary>
    ''' Swaps the label and arrow for the combo and the edit picture, then opens the dropdown.
    ''' Clicking either the label or the arrow leads here.
    ''' </summary>
    Private Sub RepeatBillDropdown()
        Me.lblRepeatBills.Visible = False
        Me.picViewTriangle.Visible = False
        Me.cmbRepeatBills.Visible = True
        Me.picEditRepeatBill.Visible = True
        cmbRepeatBills.Focus()
        cmbRepeatBills.DropDown()
    End Sub

    Private Sub picViewTriangle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picViewTriangle.Click
        RepeatBillDropdown()
    End Sub

    Private Sub lblSaveRepeatBills_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSaveRepeatBills.Click
        Dim response As MsgBoxResult = MsgBox("This will save the current bill information to use on other transactions.  Are you sure?", MsgBoxStyle.YesNoCancel)
        ' Only Yes continues, and both No and Cancel do nothing.
        If response = MsgBoxResult.Yes Then
            Dim savedList As New SavedTransactionList
            Dim saved As SavedTransaction = savedList.NewSavedTransaction

            ' A pay-to account with a positive ID is required before anything is saved.
            If UcBill1.PayEntity Is Nothing OrElse UcBill1.PayEntity.EntityID < 1 Then
                MsgBox("Select a PayTo account first.", MsgBoxStyle.Exclamation)
                Return
            End If

            saved.EntityID = UcBill1.PayEntity.EntityID
            ' The amount is copied only when positive. A zero or negative amount leaves the new
            ' record's default in place.
            If Me.UcBill1.Amount > 0 Then
                saved.Amount = Me.UcBill1.Amount
            End If
            saved.Comment = Me.UcBill1.Comment

            ' Nothing is stored here; the edit dialog decides whether the new record is saved.
            EditRepeatBill(saved)
        End If
    End Sub

    Private Sub cmbRepeatBills_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRepeatBills.SelectionChangeCommitted
        RepeatBillActivated()
    End Sub

    ''' <summary>
    ''' Applies the selected repeat bill by reloading its pay-to entity from the database by ID. If
    ''' no entity is found, it warns and leaves the bill control unchanged. Selecting the
    ''' placeholder does nothing.
    ''' </summary>
    Private Sub RepeatBillActivated()
        If cmbRepeatBills.SelectedIndex > 0 Then
            Dim saved As SavedTransaction = CType(Me.cmbRepeatBills.SelectedItem.DataValue, SavedTransaction)
            Dim list As New FinancialEntityList
            list.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, saved.EntityID)
            If list.Count > 0 Then

                Me.UcBill1.PayEntity = list(0)
                Me.UcBill1.Amount = saved.Amount
                Me.UcBill1.Comment = saved.Comment

            Else
                MsgBox("Original fund for this repeat billing cannot be found.", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub picEditRepeatBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEditRepeatBill.Click
        ' Reloads the record by ID, so the dialog edits the stored values rather than the copy
        ' held in the combo.
        If cmbRepeatBills.SelectedIndex > 0 Then
            Dim saved As SavedTransaction = CType(Me.cmbRepeatBills.SelectedItem.DataValue, SavedTransaction)
            Dim list As New SavedTransactionList
            list.DBFind(SavedTransactionList.DBFindEnum.ByID, saved.SavedTransactionID)
            If list.Count > 0 Then
                Dim savedItem As SavedTransaction = list(0)
                EditRepeatBill(savedItem)
            End If
        Else
            MsgBox("Select a repeat bill first.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Saves the ID before the dialog opens, then reloads the list and reselects and applies the
    ''' item with that ID. The index counts every item, including the placeholder, so it matches
    ''' SelectedIndex.
    ''' </summary>
    Private Sub EditRepeatBill(ByRef RepeatBill As SavedTransaction)
        Dim ident As Integer = RepeatBill.SavedTransactionID

        Dim form As New frmRepeatBill
        form.RepeatBill = RepeatBill
        form.ShowDialog()
        LoadRepeatBills()
        Dim index As Integer
        For Each item As Infragistics.Win.ValueListItem In Me.cmbRepeatBills.Items
            If Not item.DataValue Is Nothing Then
                Dim saved As SavedTransaction = CType(item.DataValue, SavedTransaction)
                If saved.SavedTransactionID = ident Then
                    Me.cmbRepeatBills.SelectedIndex = index
                    RepeatBillActivated()
                End If
            End If
            index += 1
        Next
    End Sub

    ''' <summary>
    ''' Focus goes to the account picker when it is enabled, and to the bill control otherwise.
    ''' </summary>
    Protected Overrides Function StartFocus() As Boolean
        If UcInmateFindDropdown1.Enabled Then
            UcInmateFindDropdown1.Focus()
        Else
            UcBill1.Focus()
        End If
    End Function
#End Region
End Class
