' Prepares the resident account control each time it is shown. Start picks the tab layout from the
' control's width and subscribes to credit-card release events. It then shows or hides
' explorer-bar items and fields according to GlobalSettings.UserOptions and the current user's
' access, runs the display, combo and list loaders, and on a parent form larger than 800 by 600
' moves fields down with SpreadControls. The address boxes share one caption label, which their
' Enter and Leave handlers rename to the focused part and back. Released cards collect in
' _ReleasedCreditCards until DisplayReleasedCreditCardsMessage reports and clears them.
Imports libLockdown.Globals
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid
Imports System.Threading

Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ' Private Events
    Private Sub txtCity_Leave(sender As Object, e As System.EventArgs) Handles txtCity.Leave
        ' Restores the shared caption and its unfocused look; the Enter handler of the next
        ' address box sets its own caption again.
        lblAddress.Text = "Address:"
        modUI.LabelUnFocus(lblAddress)
    End Sub

    ''' <summary>
    ''' The address parts have no labels of their own, so entering one renames lblAddress to that
    ''' part and highlights it through modUI.LabelFocus.
    ''' </summary>
    Private Sub txtState_Enter(sender As Object, e As System.EventArgs) Handles txtState.Enter
        lblAddress.Text = "State:"
        modUI.LabelFocus(lblAddress)
    End Sub

    Private Sub txtState_Leave(sender As Object, e As System.EventArgs) Handles txtState.Leave
        lblAddress.Text = "Address:"
        modUI.LabelUnFocus(lblAddress)
    End Sub

    Private Sub txtZIP_Enter(sender As Object, e As System.EventArgs) Handles txtZIP.Enter
        lblAddress.Text = "ZIP:"
        modUI.LabelFocus(lblAddress)
    End Sub

    Private Sub txtZIP_Leave(sender As Object, e As System.EventArgs) Handles txtZIP.Leave
        lblAddress.Text = "Address:"
        modUI.LabelUnFocus(lblAddress)
    End Sub

    ''' <summary>
    ''' Above 800 pixels wide the tabs stretch to fill the row (width 1024 gives
    ''' SingleRowSizeToFit); at 800 or less they keep a fixed size.
    ''' </summary>
    Private Sub RedrawTabs(sender As Object, e As System.EventArgs) Handles Me.Resize
        If Me.Size.Width > 800 Then
            UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
        Else
            UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowFixed
        End If
    End Sub

    'Public Methods
    Public Sub Start()
        ' Writes the managed thread id to the debug output so traces show which thread ran Start.
        Debug.WriteLine($"({Thread.CurrentThread.ManagedThreadId}) ucInmate Start")

        ' Same width test as RedrawTabs, so the layout is right before the first resize happens.
        If Me.Size.Width > 800 Then
            UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
        Else
            UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowFixed
        End If

        ' The handler is attached through the type rather than an instance, and CreditCardReleased
        ' queues each released card for DisplayReleasedCreditCardsMessage.
        AddHandler libLockdown.ResidentProperty.CreditCardReleased, AddressOf CreditCardReleased

        ' Opens on the first tab with the Transactions group shown and expanded.
        UltraTabControl1.SelectedTab = UltraTabControl1.Tabs.Item(0)
        UltraExplorerBar1.Groups("Transactions").Visible = True
        UltraExplorerBar1.Groups("Transactions").Expanded = True

        UcAccountFind1.Focus()

        'Set the option to let the search display inactive accounts
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ViewClosedAccounts Or User.UserAccessFlag.ViewClosedAccounts Or User.UserAccessFlag.ViewClosedAccounts) = False Then 'If not a system administrator...
            'Force users NOT to be able to see inactive residents
            UcAccountFind1.DisplayInactive = False
            ' Users without the access flag cannot see inactive residents and cannot switch that
            ' search option on; other users start from their saved ResidentSearchShowInactive
            ' preference.
            UcAccountFind1.SearchInactiveDisabled = True
        Else
            UcAccountFind1.DisplayInactive = GlobalSettings.UserOptions.ResidentSearchShowInactive
        End If

        'Hide Prerelease
        UltraExplorerBar1.Groups("Transactions").Items("PreRelease").Visible = False

        'Hide Booking Kiosk Things
        If GlobalSettings.UserOptions.EnableBookingKiosk = False Then
            ' These strings are item keys looked up by name, including "Bond Payment Kisok", so
            ' they must match the explorer-bar keys exactly.
            UltraExplorerBar1.Groups("Transactions").Items("Kiosk Entry").Visible = False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Bond Payment Kisok").Visible = False
            UltraExplorerBar1.Groups("Debt Tasks").Items("Kiosk Entry1").Visible = False
        Else
            UltraExplorerBar1.Groups("Debt Tasks").Items("Kiosk Entry1").Visible = True
            UltraExplorerBar1.Groups("Transactions").Items("Kiosk Entry").Visible = True
            ' The bond kiosk item needs both the kiosk option and bonding use, while the other two
            ' kiosk items need only the kiosk option.
            If GlobalSettings.UserOptions.UseBookingKioskWithBonding() = False Then
                UltraExplorerBar1.Groups("Bond Tasks").Items("Bond Payment Kisok").Visible = False
            Else
                UltraExplorerBar1.Groups("Bond Tasks").Items("Bond Payment Kisok").Visible = True
            End If
        End If

        ' Refresh redraws the bar after the margin and visibility changes above.
        UltraExplorerBar1.Margins.Left = 10
        UltraExplorerBar1.Margins.Right = 10
        UltraExplorerBar1.Refresh()

        'Load the lists
        _EMOfficers.DBFind(UserList.DBFindEnum.AllUsers, 0)

        ' The display and combo loaders run before the option checks below, so the visibility
        ' settings that follow are applied last.
        UpdateLocationDisplay()
        UpdateGenderDisplay()
        UpdateEthnicDisplay()
        UpdateBookInDisplay()
        UpdateBirthDayDisplay()
        UpdatePrivilegeDisplay()
        UpdateAdmitKitDisplay()
        UpdateSavingsDisplay()
        UpdateAddressDisplay()
        UpdateReportDates()
        UpdateDisplay()
        LoadBondAgencyDisplay()
        SecurityDisplay()
        LoadEthnicCombo()
        LoadPayForStayCombo()
        UpdateLocationCombos()
        UpdateSSNDisplay()
        UpdateDriversLicenseDisplay()
        UpdateDOCNumberDisplay()
        UpdateOPUSIDDisplay()
        LoadBankAccounts()

        ' Scheduled release label and date picker are shown or hidden together.
        If GlobalSettings.UserOptions.ScheduledReleaseTracking = False Then
            lblScheduledRelease.Visible = False
            dtScheduledRelease.Visible = False
        Else
            lblScheduledRelease.Visible = True
            dtScheduledRelease.Visible = True
        End If

        ' This only turns the certificate controls on; with the option off they keep the
        ' visibility they already had.
        If GlobalSettings.UserOptions.EnableCertificateOfAccount = True Then
            chkCertificateOfAccount.Visible = True
            nmMonthsOfPrisonerAccount.Visible = True
            lblMonthly.Visible = True
        End If

        ' This only hides the federal ID pair; it never sets them visible.
        If GlobalSettings.UserOptions.FederalIDTracking = False Then
            lblFederalID.Visible = False
            txtFederalID.Visible = False
        End If

        ' DropDownList limits the four location combos to listed values, with no free text.
        If GlobalSettings.UserOptions.UsePreDefinedLocations Then
            cmbLocation1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
            cmbLocation2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
            cmbLocation3.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
            cmbLocation4.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        End If

        If GlobalSettings.UserOptions.CysaRiaInterfaceEnabled = False Then
            lblCysaRiaExport.Visible = False
        Else
            lblCysaRiaExport.Visible = True
        End If

        ' Trip debt checkboxes need both export and trip/SDC enabled. The two labels are hidden
        ' either way, and the captions follow DebtExportFormat: SDC gives "SDC Debt", any other
        ' format gives "TRIP Debt".
        If GlobalSettings.UserOptions.DebtTransferExportEnabled AndAlso GlobalSettings.UserOptions.TripOrSDCEnabled Then
            lblDebtExport.Visible = False
            lblCreateTrip.Visible = False
            chkTripDebtReport.Visible = True
            chkAllTripsDebt.Visible = True

            If GlobalSettings.UserOptions.DebtExportFormat = DebtExportFormat.SDC Then
                chkTripDebtReport.Text = "SDC Debt"
                chkAllTripsDebt.Text = "All SDC Debts"
            Else
                chkTripDebtReport.Text = "TRIP Debt"
                chkAllTripsDebt.Text = "All TRIPS Debts"
            End If
        Else
            lblDebtExport.Visible = False
            lblCreateTrip.Visible = False
            chkTripDebtReport.Visible = False
            chkAllTripsDebt.Visible = False
        End If

        ' Selects the first cmbType entry as the default.
        cmbType.SelectedIndex = 0 'Default to cash aka J*

        'Hide any controls that we don't use. This should probably be a configuration panel at some point, or keyed only
        'to the version of Lockdown being used to keep the UI from having people switch back and forth between tabs that
        'have fields that will never be used.
        Dim CurrentSize As System.Drawing.Rectangle = New Rectangle(Me.ParentForm.Location.X, Me.ParentForm.Location.Y, Me.ParentForm.Width, Me.ParentForm.Height)
        ' Reads the parent form's size, not this control's, so ParentForm must already be set when
        ' Start runs. Both sides must exceed the limits: 1024 by 768 spreads the fields, 1024 by
        ' 600 does not. The held-for pair is only turned on here, never hidden.
        If CurrentSize.Width > 800 And CurrentSize.Height > 600 Then
            SpreadControls()
            If GlobalSettings.UserOptions.AgencyTrackingEnabled = True Then
                lblHeldFor.Visible = True
                txtHeldFor.Visible = True
            End If
            If GlobalSettings.UserOptions.ReleaseDispositionTrackingEnabled = True Then
                lblReleaseDisposition.Visible = True
                txtReleaseDisposition.Visible = True
            Else
                lblReleaseDisposition.Visible = False
                txtReleaseDisposition.Visible = False
            End If
        End If

        ' DebtLetterHeader must not be Nothing, since its Length is read.
        Dim hasLetter1 As Boolean = (GlobalSettings.UserOptions.DebtLetterHeader.Length > 0)
        Dim hasLetter2 As Boolean = GlobalSettings.UserOptions.DebtLetter2Enabled
        Dim hasPaymentPlans As Boolean = GlobalSettings.UserOptions.PaymentPlansEnabled
        Dim hasElectronicMonitoring As Boolean = GlobalSettings.UserOptions.EnableElectronicMonitoring
        ' The mode label shows when any of the four letter or plan features is on.
        If hasLetter1 OrElse hasLetter2 OrElse hasPaymentPlans OrElse hasElectronicMonitoring Then
            lblDebtLetterMode.Visible = True
        Else
            lblDebtLetterMode.Visible = False
        End If
        ' A first letter takes precedence. With a header and EM both set, the mode is First and
        ' the label text is unchanged. With no header but EM on, the mode is ElectronicMonitoring
        ' and the label reads "EM Letter". Otherwise _DebtLetterMode keeps its prior value.
        If hasLetter1 Then
            _DebtLetterMode = FinancialEntity.DebtLetterTypes.First
        ElseIf hasElectronicMonitoring Then
            _DebtLetterMode = FinancialEntity.DebtLetterTypes.ElectronicMonitoring
            lblDebtLetterMode.Text = "EM Letter"
        End If

        ' With no resident or no current plan, the label is hidden and nothing is reloaded.
        ' Otherwise the plan is fetched again from _Inmate, and the label shows only if an active
        ' plan comes back.
        If IsNothing(_Inmate) OrElse IsNothing(_CurrentPlan) Then
            lblActivePlan.Visible = False
        ElseIf Not IsNothing(_Inmate) Then
            _CurrentPlan = _Inmate.GetActivePaymentPlan()
            If IsNothing(_CurrentPlan) Then
                lblActivePlan.Visible = False
            Else
                lblActivePlan.Visible = True
            End If
        End If

        ' Billing codes and smart cards are set up after the rest of the form.
        UpdateBillingCodeDisplay()
        InitializeSmartCards()


        ' The prompt is swapped only while it still holds the exact default text, so a prompt
        ' already changed elsewhere is kept.
        If GlobalSettings.UserOptions.SearchByBookingIdOnResidentSearch = True AndAlso lblIDDisplay.Text = "Enter a resident ID or name to search." Then
            lblIDDisplay.Text = GetEntryPrompt()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when a smart card fund ID above zero is configured and a reader is present. A
    ''' nonzero ErrorCode from the error interface, or any exception, is shown to the user, and card
    ''' events are then not enabled. The reader is kept in _SmartCardReader.
    ''' </summary>
    Private Sub InitializeSmartCards()
        If GlobalSettings.UserOptions.SmartCardFundID > 0 AndAlso GlobalSettings.UserOptions.SmartCardReaderPresent Then
            Dim ErrorInterface = ServiceWrappers.GetSmartCardError()
            Try
                _SmartCardReader = libLockdown.modSmartCards.InitializeSmartCardReader(ErrorInterface, Me.ParentForm)
                If ErrorInterface.ErrorCode <> 0 Then
                    MessageBox.Show($"Card Reader Failure: {ErrorInterface.ErrorMessage}")
                Else
                    EnableCardEvents()
                End If
            Catch ex As Exception
                MessageBox.Show($"Card Reader Failure: {ex.Message}")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Queues the released card; no message is shown until DisplayReleasedCreditCardsMessage runs.
    ''' </summary>
    Private Sub CreditCardReleased(sender As ResidentProperty, e As EventArgs)
        _ReleasedCreditCards.Add(sender)
    End Sub

    ''' <summary>
    ''' One card gives a single-line message and several give one description per line. The list is
    ''' cleared after showing, so each card is reported once, and an empty list shows nothing.
    ''' </summary>
    Private Sub DisplayReleasedCreditCardsMessage()
        If _ReleasedCreditCards.Count = 1 Then
            Dim Msg As String
            Msg = "The following card should be released to the inmate: " & DirectCast(_ReleasedCreditCards(0), ResidentProperty).ItemDescription
            MessageBox.Show(Msg)
            _ReleasedCreditCards.Clear()

        ElseIf _ReleasedCreditCards.Count > 1 Then
            Dim Msg As String
            Msg = "The following cards should be released to the inmate: " & vbCrLf

            For Each Item As ResidentProperty In _ReleasedCreditCards
                Msg = Msg & Item.ItemDescription & vbCrLf
            Next
            MessageBox.Show(Msg)
            _ReleasedCreditCards.Clear()

        End If
    End Sub

    ''' <summary>
    ''' With self/agency bond options on, the Refund column shows, Owe cells wrap over two header
    ''' lines, and the Refund, Forfeit and Bondsman Pay tasks appear. Otherwise all of these revert
    ''' to a single-line layout with those items hidden.
    ''' </summary>
    Private Sub LoadBondAgencyDisplay()
        'Set up the bonds grids with the appropriate view based on settings
        If GlobalSettings.UserOptions.EnableSelfBondAgencyOptions Then
            'the agency /self settings do exist
            gridBonds.DisplayLayout.Bands(0).Columns("Refund").Hidden = False
            gridBonds.DisplayLayout.Bands(0).Columns("Owe").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraExplorerBar1.Groups("Bond Tasks").Items("Refund").Visible = True
            UltraExplorerBar1.Groups("Bond Tasks").Items("Forfeit").Visible = True
            UltraExplorerBar1.Groups("Bond Tasks").Items("Bondsman Pay").Visible = True
            gridBonds.DisplayLayout.Bands(0).ColHeaderLines = 2
        Else
            'agency self does not exist, simpler layout
            gridBonds.DisplayLayout.Bands(0).Columns("Refund").Hidden = True
            gridBonds.DisplayLayout.Bands(0).Columns("Owe").CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Refund").Visible = False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Forfeit").Visible = False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Bondsman Pay").Visible = False
            gridBonds.DisplayLayout.Bands(0).ColHeaderLines = 1
        End If
    End Sub

    ''' <summary>
    ''' The combo always starts with "All Bank Accounts" (value 0) selected, followed by each
    ''' account in name order with its BankAccountID as value.
    ''' </summary>
    Private Sub LoadBankAccounts()
        Dim theBankAccountList As New BankAccountList
        Dim theitem As Infragistics.Win.ValueListItem
        theBankAccountList.DBFind(BankAccountList.DBFindEnum.All, "0")

        cmbBankAccount.Items.Clear()
        cmbBankAccount.Visible = True

        theitem = New Infragistics.Win.ValueListItem
        theitem.DisplayText = "All Bank Accounts"
        theitem.DataValue = 0
        cmbBankAccount.Items.Add(theitem)

        cmbBankAccount.SelectedIndex = 0

        ' An empty filter keeps every current row and sorts them by BankAccountName ascending.
        theBankAccountList.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)
        For Each theBankAccount As BankAccount In theBankAccountList
            theitem = New Infragistics.Win.ValueListItem
            theitem.DisplayText = theBankAccount.AccountName
            theitem.DataValue = theBankAccount.BankAccountID
            cmbBankAccount.Items.Add(theitem)
        Next

        ' With exactly one account, the choice is moot, so the combo and its six icons are hidden
        ' and "All Bank Accounts" stays selected. With no accounts, only the "All" entry is listed
        ' and the combo stays visible.
        If theBankAccountList.Count = 1 Then
            cmbBankAccount.SelectedIndex = 0
            cmbBankAccount.Visible = False
            picBankAccount.Visible = False
            picBankAccount2.Visible = False
            picBankAccount3.Visible = False
            picBankAccount4.Visible = False
            picBankAccount5.Visible = False
            picBankAccount6.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Moves groups of fields down by fixed offsets to use the extra height: SSN and licence by
    ''' HighResPosOffset1, ID and release fields by HighResPosOffset2, the number field by
    ''' HighResPosOffset3, and comments and intake by HighResPosOffset4. Positions are added to, not
    ''' set, so each call shifts the fields again.
    ''' </summary>
    Private Sub SpreadControls()
        lblSocialSecurity.Top = lblSocialSecurity.Top + HighResPosOffset1
        txtSocialSecurity.Top = txtSocialSecurity.Top + HighResPosOffset1
        lblDriversLicense.Top = lblDriversLicense.Top + HighResPosOffset1
        txtDriversLicense.Top = txtDriversLicense.Top + HighResPosOffset1

        lblDOCNumber.Top = lblDOCNumber.Top + HighResPosOffset2
        txtDOCNumber.Top = txtDOCNumber.Top + HighResPosOffset2
        lblOPUSID.Top = lblOPUSID.Top + HighResPosOffset2
        txtOPUSID.Top = txtOPUSID.Top + HighResPosOffset2
        lblResetPhonePassword.Top = lblResetPhonePassword.Top + HighResPosOffset2
        lblFederalID.Top = lblFederalID.Top + HighResPosOffset2
        txtFederalID.Top = txtFederalID.Top + HighResPosOffset2
        lblScheduledRelease.Top = lblScheduledRelease.Top + HighResPosOffset2
        dtScheduledRelease.Top = dtScheduledRelease.Top + HighResPosOffset2
        txtHeldFor.Top = txtHeldFor.Top + HighResPosOffset2
        lblHeldFor.Top = lblHeldFor.Top + HighResPosOffset2
        lblReleaseDisposition.Top = lblReleaseDisposition.Top + HighResPosOffset2
        txtReleaseDisposition.Top = txtReleaseDisposition.Top + HighResPosOffset2

        txtComment.Top = txtComment.Top + HighResPosOffset4
        lblComment.Top = lblComment.Top + HighResPosOffset4
        lblIntakeMoney.Top = lblIntakeMoney.Top + HighResPosOffset4
        lblIntakeComment.Top = lblIntakeComment.Top + HighResPosOffset4
        txtIntakeComment.Top = txtIntakeComment.Top + HighResPosOffset4
        nmIntakeAmount.Top = nmIntakeAmount.Top + HighResPosOffset4

        lblNumber.Top = lblNumber.Top + HighResPosOffset3
        txtNumber.Top = txtNumber.Top + HighResPosOffset3

        'E4 tabs
        cmbType.Top += HighResPosOffset4
        ' The hiding label grows by the offset plus the CysaRia label's height so it still covers
        ' that label after the move. lblResetPhonePassword ends up moved by twice
        ' HighResPosOffset2.
        lblHide.Height += HighResPosOffset4 + lblCysaRiaExport.Height
        lblResetPhonePassword.Top = lblResetPhonePassword.Top + HighResPosOffset2
        lblCysaRiaExport.Top += HighResPosOffset4
        lblPopoutNotes.Top += HighResPosOffset4
    End Sub

    'Private Methods
    Private Sub DisplayBondTotal()
        ' Adds up Owe for each bond row that is neither cleared nor voided, in whole cents. Open
        ' rows owing 10.00 and 5.50 plus a voided 20.00 give 1000 + 550 = 1550, passed to
        ' MoneyFormat as a Long.
        Dim sngTotal As Double
        Dim sngTotal2 As Double = 0.0
        Dim theRow As UltraGridRow

        ' lblBondAmount must hold text CDbl can parse, or this throws before the total is
        ' computed.
        sngTotal2 = CDbl(lblBondAmount.Text.Trim)

        For Each theRow In gridBonds.Rows
            ' Not applies to the whole comparison, so a row counts only when neither IsCleared nor
            ' IsVoided is True.
            If Not theRow.Cells("IsCleared").Value = True And Not theRow.Cells("IsVoided").Value = True Then
                sngTotal += CLng(theRow.Cells("Owe").Value * 100)
            Else
                sngTotal += 0.0
            End If
        Next

        lblBondAmount.Text = MoneyFormat(CLng(sngTotal))

    End Sub

    ''' <summary>
    ''' An enabled admit kit starts checked, while a disabled one is hidden and unchecked, so a
    ''' hidden box never counts as checked. The second kit follows the same rule with its own
    ''' option.
    ''' </summary>
    Private Sub UpdateAdmitKitDisplay()
        If GlobalSettings.UserOptions.AdmitKitEnabled = False Then
            chkAdmitKit.Visible = False
            chkAdmitKit.Checked = False
        Else
            chkAdmitKit.Checked = True
        End If

        If GlobalSettings.UserOptions.SecondAdmitKitEnabled = False Then
            chkSecondAdmitKit.Visible = False
            chkSecondAdmitKit.Checked = False
        Else
            chkSecondAdmitKit.Checked = True
        End If

    End Sub

End Class
