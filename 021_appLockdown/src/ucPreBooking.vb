' A user control that lists pre-bookings not yet finalized, sorted by last name, and lets the user
' create, edit, fund, void, disburse or merge them. Start must run first: it loads the pre-booking
' fund entity that deposits and disbursements use, sets the buttons from the current user's
' permissions, and fills the grid. Actions that may change data then call LoadPreBookings, which
' queries again and rebinds the grid. The grid hides zero-balance rows as each row is initialized.
' The close button, and a confirmed merge, raise CloseMe for the host to handle.
Imports libLockdown


Public Class ucPreBooking
    ''' <summary>
    ''' Holds the last query result. The grid binds to this list, and each handler looks up the
    ''' selected row's PreBookingID in it, so it must stay in step with what the grid shows.
    ''' </summary>
    Private _PreBookings As New PreBookingList

    ''' <summary>
    ''' Assigned only in Start. StartMoneyReceipt and both disbursement paths pass it on, so they
    ''' depend on Start having run.
    ''' </summary>
    Dim _PreBookingFund As FinancialEntity
    ''' <summary>
    ''' Start reads this only once, to set whether cmdMerge is visible, so the host must set it
    ''' before calling Start.
    ''' </summary>
    Dim _Merging As Boolean = False
    ''' <summary>
    ''' The merge target. cmdMerge_Click looks it up by entity ID, and if no entity matches, the
    ''' merge does nothing.
    ''' </summary>
    Dim _ResidentEntityID As Long
    Dim _Searcher As GridSearcher
    ''' <summary>
    ''' The columns GridSearcher is given for txtSearch lookups.
    ''' </summary>
    Dim _Columns() As String = {"Name", "ID"}

    Public Delegate Sub CloseMeEventHandler()
    Public Event CloseMe As CloseMeEventHandler

    Public Sub New()
        InitializeComponent()
        ' Created after InitializeComponent, because gridPreBookings must already exist.
        _Searcher = New GridSearcher(gridPreBookings, _Columns)
    End Sub

    Public Property Merging() As Boolean
        Get
            Return _Merging
        End Get
        Set(ByVal value As Boolean)
            _Merging = value
        End Set
    End Property
    Public Property ResidentEntityID() As Long
        Get
            Return _ResidentEntityID
        End Get
        Set(ByVal value As Long)
            _ResidentEntityID = value
        End Set
    End Property
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click
        RaiseEvent CloseMe()
    End Sub

    Public Sub Start()
        Dim Funds As New FinancialEntityList

        ' Looks up the configured fund by entity ID. If nothing matches, Start throws before it
        ' binds any buttons or rows, so the caller must handle that exception.
        Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.PreBookingFundID)
        If Funds.Count > 0 Then
            _PreBookingFund = Funds.Item(0)
        Else
            Throw New Exception("Pre-Booking Not Set")
        End If

        cmdMerge.Visible = _Merging

        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBooking) Then
            cmdNew.Enabled = False
            cmdAddFunds.Enabled = False
        End If

        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBookingVoid) Then
            cmdVoid.Enabled = False
        End If

        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBookingDisburse) Then
            cmdDisburse.Enabled = False
        End If
        ' The PreBooking flag controls merging as well as New and Add Funds. Merge is shown only
        ' when Merging is set, and it is enabled only with this flag.
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBooking) Then
            cmdMerge.Enabled = False
        End If

        LoadPreBookings()

    End Sub

    ''' <summary>
    ''' Queries again for pre-bookings that are not finalized, sorts them ascending by LastName, and
    ''' rebinds the grid. Every dialog-driven action ends here, so edits made in those dialogs show
    ''' up.
    ''' </summary>
    Private Function LoadPreBookings()
        _PreBookings.DBFind(True, PreBookingList.DBFindEnum.NotFinalized)
        _PreBookings.ActivateFilter(sort:="LastName ASC")

        BindPreBookingGrid()
    End Function

    Public Function BindPreBookingGrid()
        ' With an empty list, the grid and the double-click hint are hidden and nothing is bound.
        ' The previous DataSource stays on the hidden grid.
        If _PreBookings.Count > 0 Then
            gridPreBookings.BeginUpdate()

            ' Clears the old selection before binding again, so no row from the earlier binding
            ' remains selected.
            If Not gridPreBookings.Selected Is Nothing Then
                If gridPreBookings.Selected.Rows.Count > 0 Then
                    gridPreBookings.Selected.Rows.Clear()
                End If
            End If

            gridPreBookings.Visible = True
            lblDoubleClick.Visible = True

            gridPreBookings.DataSource = _PreBookings
            gridPreBookings.DataBind()
            gridPreBookings.EndUpdate()
        Else
            gridPreBookings.Visible = False
            lblDoubleClick.Visible = False
        End If
    End Function

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim PreBookingEdit As New frmPreBookingEdit
        Dim Result As DialogResult

        ' A blank PreBooking is handed to the edit dialog. A money receipt starts only on OK, but
        ' the list is reloaded either way.
        PreBookingEdit.PreBooking = New PreBooking
        Result = PreBookingEdit.ShowDialog

        If Result = DialogResult.OK Then
            StartMoneyReceipt(PreBookingEdit.PreBooking)
        End If

        LoadPreBookings()
    End Sub

    Private Sub gridPreBookings_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridPreBookings.DoubleClick
        If gridPreBookings.Selected.Rows.Count > 0 Then
            ' The grid stays usable without the PreBooking permission, so double-click checks the
            ' permission itself before it opens the editor.
            If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBooking) Then
                Dim PreBookingEdit As New frmPreBookingEdit
                ' The PreBookingID cell text goes through CLng, so that column must hold numeric
                ' text.
                PreBookingEdit.PreBooking = _PreBookings.Find(PreBookingList.FindEnum.ByPreBookingID, CLng(gridPreBookings.Selected.Rows(0).Cells("PreBookingID").Text))
                PreBookingEdit.ShowDialog()
                LoadPreBookings()
            End If
        End If
    End Sub

    Private Sub StartMoneyReceipt(PreBooking As PreBooking)
        Dim ImmediateCollect As Boolean = False
        ' ImmediateCollect becomes True only when all of these hold: the kiosk is enabled, the
        ' kiosk cash drawer is found, its status is NORMAL, manual money input is not allowed, and
        ' cash-only pre-booking is on. Any other case passes False.
        If Globals.GlobalSettings.UserOptions.EnableBookingKiosk Then
            Dim kdrawers As New CashDrawerList
            kdrawers.DBFind(CashDrawerList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.KioskCashDrawer)
            If kdrawers.Count > 0 Then
                If kdrawers(0).BookingKioskStatus = CashDrawer.BookingKioskStatuses.[NORMAL] Then
                    If Not Globals.GlobalSettings.UserOptions.AllowManualMoneyInput And Globals.GlobalSettings.UserOptions.CashOnlyPreBooking Then
                        ImmediateCollect = True
                    End If
                End If
            End If
        End If
        ' The host form must be a frmPreBookingMerge, or this cast throws. The deposit screen
        ' receives the pre-booking fund from Start, and it receives the new or selected PreBooking
        ' as its last argument.
        DirectCast(ParentForm, frmPreBookingMerge).InmateAdd(_PreBookingFund, True, Nothing, False, False, Not Globals.GlobalSettings.UserOptions.EnableHoldInterface,
                                                          frmAdd.PaymentTasks.Deposit, ImmediateCollect, False, PreBooking)
    End Sub
    Private Sub cmdAddFunds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddFunds.Click
        If gridPreBookings.Selected.Rows.Count > 0 Then
            ' Only the first selected row is used, even if the grid allows more than one
            ' selection.
            Dim PreBooking As PreBooking = _PreBookings.Find(PreBookingList.FindEnum.ByPreBookingID, CLng(gridPreBookings.Selected.Rows(0).Cells("PreBookingID").Text))
            StartMoneyReceipt(PreBooking)
        Else
            MsgBox("Please select the Pre-Booking you want to add funds to.")
        End If
    End Sub

    Private Sub cmdMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMerge.Click
        If gridPreBookings.Selected.Rows.Count > 0 Then
            ' This check compares the displayed text, so a balance counts as zero only when it is
            ' shown as exactly "$0.00".
            If gridPreBookings.Selected.Rows(0).Cells("Balance").Text <> "$0.00" Then
                Dim Resident As New FinancialEntityList
                Resident.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ResidentEntityID)
                If Resident.Count > 0 Then
                    Dim Response As DialogResult = MessageBox.Show(String.Format("Are you sure you want to merge this Pre-Booking with {0}?", Resident.Item(0).DisplayName), "Confirm Merge", MessageBoxButtons.YesNo)

                    If Response = DialogResult.Yes Then
                        ' The list is not reloaded after the merge, because CloseMe asks the host
                        ' to close this control.
                        _PreBookings.Find(PreBookingList.FindEnum.ByPreBookingID, CLng(gridPreBookings.Selected.Rows(0).Cells("PreBookingID").Text)).Merge(Resident.Item(0))
                        RaiseEvent CloseMe()
                    End If
                End If
            Else
                MsgBox("Please add funds to this Pre-Booking before merging.  Alternatively, select a Pre-Booking with a balance.")
            End If

        Else
            MsgBox("Please select the Pre-Booking you want to merge.")
        End If
    End Sub

    Private Sub gridPreBookings_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPreBookings.InitializeRow
        ' InitializeRow fires for each row as it binds. Zero-balance rows stay in _PreBookings but
        ' are hidden. Otherwise, a row created at or before this moment two days ago is shown
        ' white on red. For example, at 10:00 on Wednesday, a row created at 10:00 on Monday is
        ' red, and one created at 11:00 on Monday is not.
        If e.Row.Cells("Balance").Value = "$0.00" Then
            e.Row.Hidden = True
        ElseIf e.Row.Cells("DateCreated").Value <= DateTime.Now.AddDays(-2) Then
            e.Row.CellAppearance.ForeColor = Color.White
            e.Row.CellAppearance.BackColor = Color.Red
        End If
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' The search runs on every keystroke. The Enter handler below, matching Chr(13), runs the
        ' same search again on demand.
        _Searcher.Search(txtSearch.Text)
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = Chr(13) Then
            _Searcher.Search(txtSearch.Text)
        End If
    End Sub

    Private Sub cmdVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoid.Click
        If gridPreBookings.Selected.Rows.Count > 0 Then
            Dim Response As MsgBoxResult = MsgBox("Are you sure you want to void the selected pre-booking?", MsgBoxStyle.YesNo)
            If Response = MsgBoxResult.Yes Then
                Dim Comment As String = ""

                ' Trim rejects comments that are only whitespace. Cancel leaves Comment empty, so
                ' the prompt returns. With its close button hidden, the only way out of this loop
                ' is to enter text.
                Do While Comment.Trim.Length < 1
                    Dim CommentEntry As New frmGetInfo

                    CommentEntry.DisplayCloseButton = False
                    CommentEntry.ShowDialog("Enter the reason you are voiding this pre-booking", "Comment Required", frmGetInfo.DataType.MultiLineText)

                    If CommentEntry.DialogResult = DialogResult.OK Then
                        Comment = CommentEntry.UserInput
                    End If
                Loop
                ' The record is looked up after the comment loop, and it uses the row that is
                ' selected at that moment.
                Dim PreBooking As PreBooking = _PreBookings.Find(PreBookingList.FindEnum.ByPreBookingID, CLng(gridPreBookings.Selected.Rows(0).Cells("PreBookingID").Text))
                PreBooking.Void(Comment)
                LoadPreBookings()
            End If
        Else
            MsgBox("Please select the Pre-Booking you want to void.")
        End If
    End Sub
    Private Sub cmdDisburse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisburse.Click
        If gridPreBookings.Selected.Rows.Count > 0 Then
            Dim PreBooking As PreBooking = _PreBookings.Find(PreBookingList.FindEnum.ByPreBookingID, CLng(gridPreBookings.Selected.Rows(0).Cells("PreBookingID").Text))

            ' The type prompt appears only when debit cards are enabled and the user has the
            ' disburse flag. Otherwise the cash/check path runs directly.
            If Globals.GlobalSettings.UserOptions.DebitCardsEnabled AndAlso Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBookingDisburse) Then
                Dim PaymentTypeChoice As New frmCustomPrompt
                PaymentTypeChoice.MessageText = "Select the type of disbursement you would like to perform."
                PaymentTypeChoice.Button1Text = "Debit Card"
                PaymentTypeChoice.Button1Image = My.Resources.creditcards24
                PaymentTypeChoice.Button3Text = "Cash/Check"
                PaymentTypeChoice.Button3Image = My.Resources.WriteCheckspng
                PaymentTypeChoice.FormTitle = "Disbursement Type Select"
                Dim Response As DialogResult = PaymentTypeChoice.ShowDialog
                If Response = DialogResult.OK Then
                    ' Button1 maps to Option1 (debit) and Button3 maps to Option3 (cash/check).
                    ' Any other result disburses nothing, but the list below is still reloaded.
                    If PaymentTypeChoice.SelectedOption = frmCustomPrompt.CustomOptions.Option1 Then
                        DoDebitDisbursement(PreBooking)
                    ElseIf PaymentTypeChoice.SelectedOption = frmCustomPrompt.CustomOptions.Option3 Then
                        DoCashCheckDisbursement(PreBooking)
                    End If
                End If
            Else
                DoCashCheckDisbursement(PreBooking)
            End If
            LoadPreBookings()
        Else
            MsgBox("Please select the Pre-Booking you want to disburse.")
        End If
    End Sub
    Private Sub DoCashCheckDisbursement(SelectedPreBooking As PreBooking)
        Dim Disburse As New frmPreBookingDisburse
        ' The cash/check dialog is given the pre-booking fund as its primary entity, and it is
        ' limited to a single entry for the chosen pre-booking.
        Disburse.SetPrimaryEntity(_PreBookingFund, True)
        Disburse.DisbursePreBooking = SelectedPreBooking
        Disburse.SingleEntry = True
        Disburse.ShowDialog()
    End Sub
    Private Sub DoDebitDisbursement(SelectedPreBooking As PreBooking)

        ' A temporary contact is collected first, in resident pre-booking mode. Only when that
        ' dialog returns OK is the debit dialog shown, with this control as its owner and the fund
        ' as both Resident and primary entity.
        Dim ContactForm As New frmShortContactEdit
        ContactForm.IsDuringDisbursement = True
        ContactForm.Contact = New Contact
        ContactForm.IsNewEntity = False
        ContactForm.TopMost = True
        ContactForm.Mode = frmShortContactEdit.EntryMode.Resident
        ContactForm.ResidentMode = frmShortContactEdit.ResMode.PreBooking
        ContactForm.UseTemporaryContact = True
        Dim Result As DialogResult = ContactForm.ShowDialog
        If Result = DialogResult.OK Then
            Dim Disburse As New frmDebitDisburse
            Disburse.ResidentContact = ContactForm.Contact
            Disburse.Resident = _PreBookingFund
            Disburse.DisbursePreBooking = SelectedPreBooking
            Disburse.SetPrimaryEntity(_PreBookingFund, True)
            Disburse.ShowDialog(Me)
        End If
    End Sub
End Class
