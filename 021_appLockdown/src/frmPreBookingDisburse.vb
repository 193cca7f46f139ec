''' <summary>
''' Releases a pre-booking account's balance at release by check, cash, a cash and check split, or
''' an internal transfer to the forfeiture fund. Assigning DisbursePreBooking caches the balance.
''' Load prunes and defaults the payment options. Changing the option redraws which payment control
''' shows. SaveForm validates first, then joins a database transaction and records the disbursements
''' against PrimaryEntity. It finalizes the pre-booking with the resulting IDs and commits, and only
''' then prints; a failure before commit rolls back, while one after it is only reported.
''' DisbursePreBooking should be assigned before the form loads, because UpdateDisplay reads its
''' Name.
''' </summary>
Public Class frmPreBookingDisburse

#Region "Enums"
    Enum LessThanMinBalanceReleaseEnum
        None
        Cash
        Donate
        Debit
    End Enum
#End Region

#Region "Member Variables"
    ''' <summary>
    ''' Default comment text for check and cash disbursements; the trailing line break keeps it on
    ''' its own line above anything added after it.
    ''' </summary>
    Const _COMMENT = "Balance at Release from Pre-Booking" & vbNewLine
    Private _DisbursePreBooking As libLockdown.PreBooking
    ''' <summary>
    ''' Cached total balance; display, validation and every save path read this value, and it
    ''' changes only when DisbursePreBooking is assigned.
    ''' </summary>
    Private _PreBookingAmount As Long
#End Region

#Region "Properties"
    Public Property DisbursePreBooking() As libLockdown.PreBooking
        Get
            Return _DisbursePreBooking
        End Get
        Set(ByVal Value As libLockdown.PreBooking)
            ' Assigning refreshes the cached balance at once; assigning Nothing would fail,
            ' because ReloadPreBookingAmount calls GetTotalBalance on the value.
            _DisbursePreBooking = Value
            ReloadPreBookingAmount()
        End Set
    End Property
#End Region

#Region "Construction"
    Public Sub New()

        ' Windows Form Designer support initialization. This call is Required!
        InitializeComponent()

        Me.Icon = My.Resources.LockIcon
    End Sub
#End Region

#Region "Functions"
    Private Sub ReloadPreBookingAmount()
        _PreBookingAmount = _DisbursePreBooking.GetTotalBalance
    End Sub

    ''' <summary>
    ''' Hides both payment controls first, then shows the one for the selected option: the check
    ''' control for Check and Split, the cash control for Cash, and the donation text for Donate.
    ''' Errors are shown in a message box rather than passed on.
    ''' </summary>
    Private Sub UpdateDisplay()
        Try

            cmdSave.Text = "Save"

            UcCheck1.Visible = False
            UcAdd1.Visible = False

            UpdateDisburseAmountDisplay()

            ' With nothing selected it falls back to the first item, so the DataValue comparisons
            ' below have an item to read.
            If optDisburse.CheckedItem Is Nothing Then optDisburse.CheckedIndex = 0

            If optDisburse.CheckedItem.DataValue = "Check" Then
                UcCheck1.PayTo = _DisbursePreBooking.Name
                UcCheck1.Visible = True
                UcCheck1.txtComment.Text = _COMMENT
                UcCheck1.BringToFront()
                UcCheck1.Focus()

                lblDrawCheckNumber.Visible = False
                nmSplitCashAmount.Visible = False
                lblSplitCashAmount.Visible = False
            ElseIf optDisburse.CheckedItem.DataValue = "Cash" Then
                UcAdd1.Visible = True
                UcAdd1.txtComment.Text = _COMMENT
                UcAdd1.BringToFront()
                UcAdd1.Focus()
                txtCashDisburse.BringToFront()

                nmSplitCashAmount.Visible = False
                lblSplitCashAmount.Visible = False
                lblDrawCheckNumber.Visible = False
            ElseIf optDisburse.CheckedItem.DataValue = "Split" Then
                UcCheck1.Visible = True
                UcCheck1.PayTo = _DisbursePreBooking.Name
                UcCheck1.txtComment.Text = _COMMENT
                UcCheck1.BringToFront()
                UcCheck1.Focus()

                ' Split is the only mode that shows the cash amount box; the check covers whatever
                ' the cash part leaves.
                nmSplitCashAmount.Visible = True
                lblSplitCashAmount.Visible = True
                lblDrawCheckNumber.Visible = False

            ElseIf optDisburse.CheckedItem.DataValue = "Donate" Then
                txtDonate.BringToFront()
                cmdSave.Focus()

                nmSplitCashAmount.Visible = False
                lblSplitCashAmount.Visible = False
                lblDrawCheckNumber.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Protected Overrides Function ShowHelp() As Boolean
    End Function

    Private Sub UpdateDisburseAmountDisplay()
        ' The split box starts at the full balance, so a Split saved without editing it pays
        ' everything in cash and creates no check.
        If Me.PrimaryEntity Is Nothing = False Then
            Me.nmSplitCashAmount.Value = _PreBookingAmount
            Me.lblReleaseMoney.Text = modGeneral.MoneyFormat(_PreBookingAmount)
        End If
    End Sub

    ''' <summary>
    ''' Runs the checks in order, and Cancel stops later checks after the first failure. The split
    ''' amount is tested in every mode. For example, a balance of 10000 with 12000 in the box fails
    ''' even for Cash. Any exception is logged with a message and counts as invalid.
    ''' </summary>
    Protected Overrides Function ValidForm() As Boolean
        Dim Cancel As Boolean = False

        Try

            If Cancel = False Then
                If nmSplitCashAmount.Value > _PreBookingAmount Then
                    MsgBox("The split cash amount cannot be greater than the pre-booking balance.")
                    Cancel = True
                End If
            End If

            If Cancel = False Then
                If optDisburse.CheckedItem.DataValue = "Check" _
                 OrElse optDisburse.CheckedItem.DataValue = "Split" Then
                    ' Validates against the current cash drawer's bank account, the same account
                    ' CheckDisbursement is given in SaveForm.
                    Cancel = Not UcCheck1.ValidForm(libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID)

                ElseIf optDisburse.CheckedItem.DataValue = "Cash" Then
                    Cancel = Not UcAdd1.ValidForm
                ElseIf optDisburse.CheckedItem.DataValue = "Donate" Then

                    'Just donating money.  There is no forms to validate.

                End If
            End If

        Catch ex As Exception
            modGeneral.MsgBoxLog("Error Validating", modGeneral.ErrorMsgType.ErrorMsg, "Try saving this transaction again in a few minutes.  If the problem persists, contact technical support.", "There has been an error validating the information." & vbCrLf & ex.Message)
            Cancel = True
        End Try

        If Cancel Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Clears both payment controls and the resident search and status; the handler ignores any
    ''' exception, so a reset never raises an error to the caller.
    ''' </summary>
    Protected Overrides Sub ResetForm()
        Try

            'Reset everything 
            Me.UcCheck1.ResetForm()

            UcAdd1.ResetForm()

            Me.UcInmateFindDropdown1.Text = ""
            Me.UcInmateFindDropdown1.Focus()

            Me.UcInmateStatus1.Inmate = Nothing

        Catch ex As Exception
            Dim x As String = String.Empty
        End Try
    End Sub

    ''' <summary>
    ''' Returns False for invalid input, a rolled-back save or an outer error, and True once the
    ''' transaction has committed.
    ''' </summary>
    Protected Overrides Function SaveForm() As Boolean
        Dim lCash As Long
        Dim CheckID As Long
        Dim PreBookingIDs As List(Of Long)
        Dim bCommitted As Boolean = False


        Try
            PreBookingIDs = New List(Of Long)

            If ValidForm() = False Then
                Return False
            End If

            Try
                ' Every disbursement write and FinalizeDisbursement share this transaction, so a
                ' failure in any of them rolls back all of them.
                libLockdown.Globals.GlobalSettings.Database.JoinTransaction()

                If optDisburse.CheckedItem.DataValue = "Check" Then
                    CheckID = Me.PrimaryEntity.CheckDisbursement(libLockdown.Globals.GlobalSettings.Database, Nothing, UcCheck1.PayTo, UcCheck1.CheckNumber, _PreBookingAmount, UcCheck1.Comment, UcCheck1.PrintCheck, False, libLockdown.modMisc.DateNow, libLockdown.modMisc.DateNow, "", 0, 0, libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID, False)
                ElseIf optDisburse.CheckedItem.DataValue = "Cash" Then
                    lCash = Me.PrimaryEntity.CashDisbursement(libLockdown.Globals.GlobalSettings.Database, Nothing, _PreBookingAmount, UcAdd1.Comment, False, libLockdown.modMisc.DateNow, libLockdown.modMisc.DateNow)
                ElseIf optDisburse.CheckedItem.DataValue = "Split" Then
                    ' Split pays the entered cash amount and writes a check only for a positive
                    ' remainder. With a balance of 10000 and 2500 entered, that gives cash 2500
                    ' and a check for 7500. With 10000 entered there is cash only, and CheckID
                    ' stays 0.
                    lCash = Me.PrimaryEntity.CashDisbursement(libLockdown.Globals.GlobalSettings.Database, Nothing, nmSplitCashAmount.Value, UcCheck1.Comment, False, libLockdown.modMisc.DateNow, libLockdown.modMisc.DateNow)
                    If _PreBookingAmount - nmSplitCashAmount.Value > 0 Then
                        CheckID = Me.PrimaryEntity.CheckDisbursement(libLockdown.Globals.GlobalSettings.Database, Nothing, UcCheck1.PayTo, UcCheck1.CheckNumber, _PreBookingAmount - nmSplitCashAmount.Value, UcCheck1.Comment, UcCheck1.PrintCheck, False, libLockdown.modMisc.DateNow, libLockdown.modMisc.DateNow, "", 0, 0, libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID, False)
                    End If
                ElseIf optDisburse.CheckedItem.DataValue = "Donate" Then
                    ' A missing forfeiture fund throws, which the handler below turns into a
                    ' rollback.
                    Dim ForfeitureFund As libLockdown.FinancialEntity = libLockdown.Globals.GlobalSettings.SiteFunds.Find(libLockdown.Globals.GlobalSettings.UserOptions.ForfeitureEntityID)
                    If ForfeitureFund Is Nothing Then
                        Throw New Exception("Missing resident forfeiture fund.")
                    End If
                    ' The internal bill's ID is kept in lCash, so the receipt below prints the
                    ' donation.
                    lCash = Me.PrimaryEntity.BillInternal(Nothing, ForfeitureFund, _PreBookingAmount, "Pre-Booking Balance at Release Forfeiture", libLockdown.Transaction.BillTypeEnum.SalesFees, libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID)
                End If
                ' Both IDs are added in every mode, including 0 for the side the mode did not
                ' create: CheckID for Cash and Donate, and lCash for Check.
                PreBookingIDs.Add(lCash)
                PreBookingIDs.Add(CheckID)
                _DisbursePreBooking.FinalizeDisbursement(PreBookingIDs)

                libLockdown.Globals.GlobalSettings.Database.CommitTransaction()
                ' Set only after commit, so a later printing error is reported without a rollback.
                bCommitted = True

                If optDisburse.CheckedItem.DataValue = "Check" _
                 Or optDisburse.CheckedItem.DataValue = "Split" Then
                    ' The CheckID test skips printing when a Split created no check.
                    If UcCheck1.PrintCheck And CheckID > 0 Then
                        '...print the check...
                        Call modPrinting.PrintCheck(modPrinting.ViewPrintEnum.Print, CheckID, libLockdown.Globals.GlobalSettings.UserOptions.PrintDuplicateCheck, UcCheck1.chkPrintAddress.Checked, UcCheck1.chkPrintAccountInfo.Checked)
                    End If
                End If

                ' Prints the receipt for lCash in every mode, including Check, where lCash is 0.
                Call modPrinting.PrintReceipt(modPrinting.ViewPrintEnum.Print, lCash)

            Catch ex As Exception
                If bCommitted Then
                    Call modGeneral.MsgBoxLog("Error Printing", modGeneral.ErrorMsgType.ErrorMsg, "The transaction was saved. Reprint the check or receipt if needed.", ex.Message)
                Else
                    'oops, reset.
                    Call libLockdown.Globals.GlobalSettings.Database.RollbackTransaction()

                    Call modGeneral.MsgBoxLog("Error Saving Transaction", modGeneral.ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
                    Return False
                End If
            End Try

            ' Reached only after a committed save, including one whose printing failed, because a
            ' rolled-back save returns from the inner handler.
            ResetForm()


        Catch ex As Exception
            ' Catches errors raised outside the inner handler, such as from the rollback or
            ' message calls, and writes them only to the event log.
            Call modGeneral.EventLogEntry(Me.GetType, ex.Message, libLockdown.EventLogType.Error)
            Return False
        End Try

        Return True

    End Function
#End Region

#Region "Events"
    Private Sub optDisburse_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optDisburse.ValueChanged
        UpdateDisplay()
    End Sub

    Protected Overrides Function ShowFix() As Boolean
        Me.BeforeClose(False)
    End Function

    ''' <summary>
    ''' Skipped in the designer. Hides the resident search, since the account comes from
    ''' DisbursePreBooking, and relabels the cash text for a petty cash drawer. It then prunes the
    ''' options and sets the check defaults. Finally it picks the default release type and draws the
    ''' controls.
    ''' </summary>
    Private Sub frmPreBookingDisburse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode = False Then
            HideForPreBookingDisburse()

            Dim DrawerList As New libLockdown.CashDrawerList
            DrawerList.DBFind(libLockdown.CashDrawerList.DBFindEnum.ByID, libLockdown.Globals.GlobalSettings.UserOptions.CashDisbursementDrawerID)
            If DrawerList.Count > 0 Then
                If DrawerList(0).PettyCashDrawer Then
                    ' The replacement takes effect only if the label already contains the phrase
                    ' "cash drawer".
                    Me.txtCashDisburse.Text = Me.txtCashDisburse.Text.Replace("cash drawer", "petty cash drawer")
                End If
            End If

            'Allow residents' Cash and Donate
            Try
                ' On the savings drawer only Check, None and Debit remain. The loop runs backwards
                ' so that RemoveAt does not shift items still to be visited.
                If libLockdown.Globals.GlobalSettings.UserOptions.SavingsCashDrawerID = libLockdown.Globals.GlobalSettings.CashDrawer.CashDrawerID Then
                    For i As Integer = Me.optDisburse.Items.Count - 1 To 0 Step -1
                        If Me.optDisburse.Items(i).DataValue <> "Check" And Me.optDisburse.Items(i).DataValue <> "None" And Me.optDisburse.Items(i).DataValue <> "Debit" Then
                            Me.optDisburse.Items.RemoveAt(i)
                        End If
                    Next
                Else
                    Dim ForfeitureFund As libLockdown.FinancialEntity = libLockdown.Globals.GlobalSettings.SiteFunds.Find(libLockdown.Globals.GlobalSettings.UserOptions.ForfeitureEntityID)
                    ' Exit For follows the Remove, because the For Each enumeration cannot
                    ' continue over a collection changed while enumerating it.
                    For Each item As Infragistics.Win.ValueListItem In Me.optDisburse.Items
                        If item.DataValue = "Donate" Then
                            If ForfeitureFund Is Nothing Then
                                Me.optDisburse.Items.Remove(item)
                                Exit For
                            Else
                                'NOTE: This is dynamic depending on the setting of the ForfeitureEntityID.
                                Dim DisplayText As String = "Any money that this account has left after paying all debt will be transferred to the " & ForfeitureFund.Name
                                ' A fund named "Welfare Fund" gives "...to the Welfare Fund."; a
                                ' fund named "Welfare" gives "...to the Welfare fund."
                                If ForfeitureFund.Name.ToUpper.EndsWith(" FUND") Then
                                    DisplayText = DisplayText & "."
                                Else
                                    DisplayText = DisplayText & " fund."
                                End If
                                Me.txtDonate.Text = DisplayText
                            End If
                        End If
                    Next
                End If
            Catch ex As Exception
                ' Any error while pruning is ignored, and the options stay as they were when the
                ' error occurred.
                Dim x As String = String.Empty
            End Try

            HideBankAccountDisplay()

            ' Check printing starts on if either user option asks for it.
            Me.UcCheck1.PrintCheck = libLockdown.Globals.GlobalSettings.UserOptions.CheckPrintDefault Or libLockdown.Globals.GlobalSettings.UserOptions.PrintCheckByDefault
            Me.UcCheck1.BankAccount = _BankAccount
            Me.UcCheck1.Start()

            ' The default is chosen before UpdateDisplay, so the first drawing matches it.
            SetDefaultDisburseType()

            UpdateDisplay()
        End If
    End Sub

    Private Sub HideForPreBookingDisburse()
        UcInmateFindDropdown1.Visible = False
        lblInmateID.Visible = False
        picSearch.Visible = False
    End Sub

    ''' <summary>
    ''' Focuses the resident search when it is enabled; otherwise it redraws, which moves focus to
    ''' the selected payment control.
    ''' </summary>
    Protected Overrides Function StartFocus() As Boolean
        If UcInmateFindDropdown1.Enabled = True Then
            UcInmateFindDropdown1.Focus()
        Else
            Call UpdateDisplay()
        End If
    End Function

    ''' <summary>
    ''' Re-shows the cached balance in both amount displays whenever the check control's ignore-debt
    ''' state changes.
    ''' </summary>
    Private Sub UcCheck1_IgnoreDebtStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcCheck1.IgnoreDebtStateChanged
        UpdateDisburseAmountDisplay()
    End Sub

    ''' <summary>
    ''' Selects the Cash, Check or Split item that matches DefaultReleaseType. The outer test skips
    ''' the search when the setting holds its zero value. With no match the selection is left alone,
    ''' and UpdateDisplay falls back to the first item.
    ''' </summary>
    Private Sub SetDefaultDisburseType()
        Dim iIndex As Integer = 0
        If libLockdown.Globals.GlobalSettings.UserOptions.DefaultReleaseType <> Nothing Then
            For iIndex = Me.optDisburse.Items.Count - 1 To 0 Step -1
                If Me.optDisburse.Items(iIndex).DataValue = "Cash" Then
                    If libLockdown.Globals.GlobalSettings.UserOptions.DefaultReleaseType = libLockdown.Transaction.ReleaseType.Cash Then
                        Me.optDisburse.Value = Me.optDisburse.Items(iIndex).DataValue
                        Exit For
                    End If
                ElseIf Me.optDisburse.Items(iIndex).DataValue = "Check" Then
                    If libLockdown.Globals.GlobalSettings.UserOptions.DefaultReleaseType = libLockdown.Transaction.ReleaseType.Check Then
                        Me.optDisburse.Value = Me.optDisburse.Items(iIndex).DataValue
                        Exit For
                    End If
                ElseIf Me.optDisburse.Items(iIndex).DataValue = "Split" Then
                    If libLockdown.Globals.GlobalSettings.UserOptions.DefaultReleaseType = libLockdown.Transaction.ReleaseType.Split Then
                        Me.optDisburse.Value = Me.optDisburse.Items(iIndex).DataValue
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub
#End Region
End Class
