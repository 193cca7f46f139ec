' Shows a modal form that creates a cash bond for a resident or edits an existing one, including
' its case numbers, conditions, court date, contact and fees. The caller assigns Bond and/or
' Resident and then calls ShowDialog(Mode), so the stored mode and the loaded detail row exist
' before Load runs. Load sets visibility and enabled state from user options, rights and mode,
' then starts a one-shot timer. The timer fills the controls from the stored bond, or in create
' mode picks the default agency. Save validates every field first, then either creates a bond
' through the resident or updates the transaction and its detail inside one database transaction.
Imports libLockdown
Imports Infragistics.Win

Public Class frmBondEdit

    ''' <summary>
    ''' Create allows entry of every field. Edit locks the amount, resident and agency but leaves
    ''' the fees editable. EditNoFee also locks both fee checkboxes and both fee amounts.
    ''' </summary>
    Enum Mode
        Create
        Edit
        EditNoFee
    End Enum

    ''' <summary>
    ''' Read in Load, in the timer tick and in the fee checkbox handlers, so it must be set through
    ''' ShowDialog(Mode) before the form loads.
    ''' </summary>
    Private _Mode As Mode = Mode.Create
    Private _Resident As libLockdown.FinancialEntity
    ''' <summary>
    ''' The selected bond agency. It is required by validation and by LoadContactCombo, which
    ''' queries contacts by its EntityID.
    ''' </summary>
    Private _BondFund As libLockdown.FinancialEntity
    ''' <summary>
    ''' Nothing means create mode on save. Otherwise the existing transaction is updated and its
    ''' detail row is taken from _BondDetail.
    ''' </summary>
    Private _Bond As libLockdown.Transaction
    ''' <summary>
    ''' The first detail row of _Bond. It is only set by the Bond setter, so it is Nothing whenever
    ''' _Bond is Nothing.
    ''' </summary>
    Private _BondDetail As TransactionDetail
    ''' <summary>
    ''' Setting this also loads the matching detail row. It throws if the transaction has no detail,
    ''' and it fails on value.TransactionID if given Nothing.
    ''' </summary>
    Property Bond() As Transaction
        Get
            Return _Bond
        End Get
        Set(ByVal value As Transaction)
            _Bond = value

            Dim tdl As New TransactionDetailList()

            tdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, value.TransactionID)

            If tdl.Count > 0 Then
                ' Only the first row is used even if several rows match the transaction ID.
                _BondDetail = tdl(0)
            Else
                Throw New Exception("Could not find bond detail")
            End If

        End Set
    End Property
    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
        End Set
    End Property
    ''' <summary>
    ''' Proxies the form checkbox directly. Setting it raises the checkbox handler, which moves the
    ''' court value between the two date pickers.
    ''' </summary>
    Public Property MilitaryTimeChecked As Boolean
        Get
            Return chkMilitaryTime.Checked
        End Get
        Set(ByVal value As Boolean)
            chkMilitaryTime.Checked = value
        End Set
    End Property


    Public Overloads Sub ShowDialog(ByVal Mode As Mode)
        _Mode = Mode
        ' The mode is stored before the base dialog opens because Load reads it.
        MyBase.ShowDialog()
    End Sub

    Private Sub frmBondEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadTypeCombo()

        afCounty.ShowBondSiteFunds = True
        afCounty.ShowResidents = False
        afCounty.ShowSiteFunds = False

        ' A resident passed in by the caller is fixed, and the user cannot pick another one.
        If _Resident IsNot Nothing Then
            afResident.Value = _Resident
            afResident.Text = _Resident.DisplayName
            afResident.Enabled = False
        End If

        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.BondEdit) Then
            cmdSave.Enabled = False
        End If

        ' The fee controls show when the fee option is enabled or the bond already carries a fee,
        ' so an existing fee stays visible after the option is turned off. AndAlso keeps a
        ' create-mode form with no detail row from failing.
        If GlobalSettings.UserOptions.BondFeeEnabled("") = True Or (_BondDetail IsNot Nothing AndAlso _BondDetail.BondFeeAmount > 0) Then
            chkChargeFee.Visible = True
            chkChargeFee.TabStop = True
            nmFeeAmount.Visible = True
            nmFeeAmount.TabStop = True


            ' The configured default is shown even when editing. LoadBondInfo later replaces it
            ' only when the stored fee is above zero, so a bond with a fee of 0 shows the default
            ' with the box unchecked, and save then uses 0.
            nmFeeAmount.Value = GlobalSettings.UserOptions.BondFee("")

            ' Only a new bond starts with the fee checked. For example, a configured fee of 25 in
            ' Create mode checks the box, while Edit leaves it unchecked until LoadBondInfo runs.
            If nmFeeAmount.Value > 0 AndAlso _Mode = Mode.Create Then
                chkChargeFee.Checked = True
            End If
        Else
            chkChargeFee.Visible = False
            chkChargeFee.TabStop = False
            nmFeeAmount.Visible = False
            nmFeeAmount.TabStop = False
        End If

        If GlobalSettings.UserOptions.SecondBondFeeEnabled("") = True Or (_BondDetail IsNot Nothing AndAlso _BondDetail.SecondBondFeeAmount > 0) Then
            chkSecondaryFee.Visible = True
            chkSecondaryFee.TabStop = True
            nmSecondaryFeeAmount.Visible = True
            nmSecondaryFeeAmount.TabStop = True
            nmSecondaryFeeAmount.Value = GlobalSettings.UserOptions.SecondBondFee("")
        Else
            chkSecondaryFee.Visible = False
            chkSecondaryFee.TabStop = False
            nmSecondaryFeeAmount.Visible = False
            nmSecondaryFeeAmount.TabStop = False
        End If

        If _Bond IsNot Nothing Then
            ' Fees on a voided bond cannot be toggled, though the amount boxes keep their own
            ' enabled state.
            If _Bond.IsVoided Then
                chkChargeFee.Enabled = False
                chkSecondaryFee.Enabled = False
            End If
        End If


        ' The amount becomes editable in edit modes only after lblChangeAmount_Click passes its
        ' payment and status checks.
        If _Mode = Mode.Edit Then
            nmAmount.Enabled = False
            afResident.Enabled = False
            afCounty.Enabled = False
            lblEditAgency.Visible = False
            lblChangeAmount.Visible = True
        ElseIf _Mode = Mode.EditNoFee Then

            nmAmount.Enabled = False
            afResident.Enabled = False
            afCounty.Enabled = False
            lblEditAgency.Visible = False
            lblChangeAmount.Visible = True
            chkChargeFee.Enabled = False
            chkSecondaryFee.Enabled = False
            nmFeeAmount.Enabled = False
            nmSecondaryFeeAmount.Enabled = False
        Else
            lblChangeAmount.Visible = False
        End If

        If GlobalSettings.UserOptions.EnableSelfBondAgencyOptions("") Then
            chkTenPercentDeposit.Visible = False
            lblCause.Text = "Charge: "
        End If
        ' Assigning Checked here can raise chkMilitaryTime_CheckStateChanged. At this point
        ' neither picker has been filled yet.
        chkMilitaryTime.Checked = GlobalSettings.UserOptions.MilitaryTime("")

        ' Only one of the two court pickers is visible and in the tab order. Save reads whichever
        ' one matches the checkbox.
        If chkMilitaryTime.Checked = True Then
            dtCourtDate.Visible = False
            dtCourtTimeMilitary.Visible = True
            dtCourtTimeMilitary.TabStop = True
            dtCourtDate.TabStop = False

        Else
            dtCourtDate.Visible = True
            dtCourtTimeMilitary.Visible = False
            dtCourtDate.TabStop = True
            dtCourtTimeMilitary.TabStop = False

        End If
        ' The data load is deferred to the timer so that it runs after Load has finished applying
        ' the defaults above, which it then overwrites.
        timStartup.Interval = 350
        timStartup.Enabled = True
    End Sub
    Private Sub LoadTypeCombo()
        Dim vli As New ValueListItem

        ' Cash is the only type offered, and it is preselected, so the type check in validation
        ' passes unless the selection is cleared.
        vli = New ValueListItem()
        vli.DisplayText = "Cash"
        vli.DataValue = libLockdown.Transaction.BondTypes.Cash
        cmbType.Items.Add(vli)
        cmbType.SelectedItem = vli

    End Sub
    Private Sub LoadContactCombo()
        Dim cl As New ContactList()
        Dim c As Contact
        Dim vli As ValueListItem

        ' Requires _BondFund to be set. Both callers reach this only after an agency entity has
        ' been assigned.
        cl.DBFind(ContactList.DBFindEnum.ByEntityID, _BondFund.EntityID)

        cmbContacts.Items.Clear()
        For Each c In cl
            vli = New Infragistics.Win.ValueListItem()
            vli.DisplayText = c.BusinessStreet & " " & c.BusinessCity & ", " & c.BusinessState & "  " & c.BusinessZIP
            vli.DataValue = c
            cmbContacts.Items.Add(vli)

            ' The clerk-of-courts address becomes the default. If several contacts have that type,
            ' the last one in the list stays selected.
            If c.Type = Contact.ContactType.ClerkOfCourts Then
                cmbContacts.SelectedItem = vli
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs every check without stopping early, so the user sees all problems in one message.
    ''' Warnings gathers one line per failure, and a Nothing start concatenates as an empty string.
    ''' </summary>
    Private Function ValidateBond(ByRef Warnings As String) As Boolean


        ValidateBond = True

        If _BondFund Is Nothing Then
            ValidateBond = False
            Warnings &= "You must select a Bond Agency. " & vbCrLf
        End If

        If _Resident Is Nothing Then
            ValidateBond = False
            Warnings &= "You must select a Resident. " & vbCrLf
        End If

        If cmbType.SelectedItem Is Nothing Then
            ValidateBond = False
            Warnings &= "You must select a type. " & vbCrLf
        End If


        ' At least one of the five reference numbers must be non-empty. Any single one is enough.
        If txtCaseNumber.Text.Length = 0 And txtArrestNumber.Text.Length = 0 And _
            txtWarrantNumber.Text.Length = 0 And txtCitationNumber.Text.Length = 0 And txtCauseNumber.Text.Length = 0 Then

            ValidateBond = False
            Warnings &= "You must specify a Case, Arrest, Warrant, Cause, or Citation number. " & vbCrLf
        End If

        If Not nmAmount.Value > 0 Then
            ValidateBond = False
            Warnings &= "You must enter an amount greater than zero. " & vbCrLf
        End If
        ' The limit is inclusive: 1500000000 passes and 1500000001 fails.
        If nmAmount.Value > 1500000000 Then
            ValidateBond = False
            Warnings &= "You must enter an amount less than or equal to $15,000,000.00 " & vbCrLf
        End If

        If nmFeeAmount.Value < 0 Then
            ValidateBond = False
            Warnings &= "The fee can not be negative. " & vbCrLf
        End If

        If nmSecondaryFeeAmount.Value < 0 Then
            ValidateBond = False
            Warnings &= "The additional fee can not be negative. " & vbCrLf
        End If

        ' The offense date is checked only when this option requires it. Otherwise an empty picker
        ' is saved as the 1/1/1900 marker.
        If libLockdown.Globals.GlobalSettings.UserOptions.BondRequireOffenseDate("") = True Then
            If Not IsDate(dtOffenseDate.Text) Then
                ValidateBond = False
                Warnings &= "You must set an offense date. " & vbCrLf
            End If
        End If

    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim strValidWarnings As String = Nothing

        If ValidateBond(strValidWarnings) = True Then

            ' The checkbox choice is written back to the user options so that later forms open in
            ' the same time format.
            If chkMilitaryTime.Checked <> GlobalSettings.UserOptions.MilitaryTime("") Then
                GlobalSettings.UserOptions.MilitaryTime("") = chkMilitaryTime.Checked
            End If

            ' First - to court date.  If both are set, use the military time (if that checked).
            ' Had to do this because values don't clear if used Date.MinValue as null.  Date change may be required.


            Dim dtCourt As DateTime
            ' The court date comes only from the picker that matches the checkbox. An empty picker
            ' gives 1/1/1900, which LoadBondInfo treats as no date and leaves blank.
            If dtCourtTimeMilitary.Value IsNot System.DBNull.Value And chkMilitaryTime.Checked = True Then
                dtCourt = CDate(dtCourtTimeMilitary.Value)
            ElseIf dtCourtDate.Value IsNot System.DBNull.Value And chkMilitaryTime.Checked = False Then
                dtCourt = CDate(dtCourtDate.Value)
            Else
                dtCourt = #1/1/1900#
            End If
            Dim dtOffense As DateTime
            If dtOffenseDate.Value IsNot System.DBNull.Value Then
                dtOffense = CDate(dtOffenseDate.Value)
            Else
                dtOffense = #1/1/1900#
            End If

            If _Bond Is Nothing Then


                ' An unchecked fee box saves 0 whatever amount is typed.
                Dim intFeeAmount As Integer

                If chkChargeFee.Checked Then
                    intFeeAmount = nmFeeAmount.Value
                Else
                    intFeeAmount = 0
                End If

                Dim intSecondFeeAmount As Integer

                If chkSecondaryFee.Checked Then
                    intSecondFeeAmount = nmSecondaryFeeAmount.Value
                Else
                    intSecondFeeAmount = 0
                End If

                Dim intCourtContactID As Integer = 0
                ' SelectedIndex -1 means no contact was chosen, and 0 is passed as the contact ID.
                If cmbContacts.SelectedIndex >= 0 Then
                    intCourtContactID = CInt(CType(cmbContacts.SelectedItem.DataValue, Contact).ContactID)
                End If

                ' Both date arguments are the current time. The returned ID is not used further
                ' because the form closes right after.
                Dim lngBondID As Long = _Resident.CreateBond(Nothing, _BondFund, nmAmount.Value, _
                                             CType(cmbType.SelectedItem.DataValue, libLockdown.Transaction.BondTypes), txtComment.Text, _
                                             txtCaseNumber.Text, txtWarrantNumber.Text, txtCitationNumber.Text, txtArrestNumber.Text, txtCauseNumber.Text, _
                                             chkCondition1.Checked, chkCondition2.Checked, chkCondition3.Checked, txtCustomCondition.Text, _
                                             dtCourt, txtCourtRoom.Text, _
                                             intCourtContactID, Date.Now, Date.Now, _
                                             "", intFeeAmount, intSecondFeeAmount, chkTenPercentDeposit.Checked, dtOffense)

                Me.Close()
            Else

                Dim intFeeAmount As Integer

                If chkChargeFee.Checked Then
                    intFeeAmount = nmFeeAmount.Value
                Else
                    intFeeAmount = 0
                End If

                Dim intSecondFeeAmount As Integer

                If chkSecondaryFee.Checked Then
                    intSecondFeeAmount = nmSecondaryFeeAmount.Value
                Else
                    intSecondFeeAmount = 0
                End If

                ' Warns only when a fee goes down. For example, a stored fee of 25 with the box
                ' now unchecked gives 25 > 0, so the message shows before saving.
                If _BondDetail.BondFeeAmount > intFeeAmount Or _BondDetail.SecondBondFeeAmount > intSecondFeeAmount Then
                    MessageBox.Show("Changing the fee will cause any previously collected fees to be refunded. They can be repaid by selecting the bond and clicking ""Pay Off"" on the resident's bond screen.")
                End If


                Try
                    ' The transaction and detail updates and any fee resets are committed or
                    ' rolled back together.
                    GlobalSettings.Database.JoinTransaction()

                    _Bond.CommentOrig = txtComment.Text

                    ' The amount is assigned only when it differs, so an unchanged amount is left
                    ' untouched on the transaction object.
                    If _Bond.WriteAmount <> nmAmount.Value Then
                        _Bond.WriteAmount = nmAmount.Value
                    End If

                    If cmbContacts.SelectedIndex >= 0 Then
                        _BondDetail.CourtContactID = CInt(CType(cmbContacts.SelectedItem.DataValue, Contact).ContactID)
                    Else
                        _BondDetail.CourtContactID = 0
                    End If
                    _BondDetail.CaseNumber = txtCaseNumber.Text
                    _BondDetail.WarrantNumber = txtWarrantNumber.Text
                    _BondDetail.CitationNumber = txtCitationNumber.Text
                    _BondDetail.ArrestNumber = txtArrestNumber.Text
                    _BondDetail.CauseNumber = txtCauseNumber.Text

                    _BondDetail.Condition1 = chkCondition1.Checked
                    _BondDetail.Condition2 = chkCondition2.Checked
                    _BondDetail.Condition3 = chkCondition3.Checked
                    _BondDetail.CustomCondition = txtCustomCondition.Text

                    _BondDetail.CourtDateTime = dtCourt

                    _BondDetail.Courtroom = txtCourtRoom.Text
                    _BondDetail.BondPercentDeposit = chkTenPercentDeposit.Checked
                    _BondDetail.BondOffenseDate = dtOffense

                    ' Both rows are written before the fee comparison below, and the fee is
                    ' changed through ResetBondFee only when it differs from the stored amount.
                    _Bond.DBUpdate(Nothing)
                    _BondDetail.DBUpdate(Nothing)

                    If _BondDetail.BondFeeAmount <> intFeeAmount Then
                        _Bond.ResetBondFee(intFeeAmount)
                    Else
                        ' With equal values this assignment leaves the detail row unchanged.
                        _BondDetail.BondFeeAmount = intFeeAmount
                    End If
                    If _BondDetail.SecondBondFeeAmount <> intSecondFeeAmount Then
                        _Bond.ResetSecondBondFee(intSecondFeeAmount)
                    Else
                        _BondDetail.SecondBondFeeAmount = intSecondFeeAmount
                    End If
                    GlobalSettings.Database.CommitTransaction()

                Catch ex As Exception

                    ' After any failure the whole save is undone. The form still closes below
                    ' whether the save committed or rolled back.
                    GlobalSettings.Database.RollbackTransaction()

                    MsgBox("There was a problem saving the bond information: " & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)

                End Try

                Me.Close()
            End If
        Else
            ' The warnings are shown and the form stays open for correction.
            MessageBox.Show(strValidWarnings, "Incomplete Bond Details", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub afResident_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles afResident.AccountSelected
        ' Uncommitted selections, such as the user still typing, are ignored.
        If Committed Then

            ' When the closed-resident option is on, an inactive resident is rejected and the
            ' previous _Resident is kept.
            If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents("") And Entity.IsActive = False Then
                MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
                afResident.Clear()
                afResident.Focus()
            Else
                _Resident = Entity
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each agency choice reloads the contact list for that agency, replacing any earlier contact
    ''' selection.
    ''' </summary>
    Private Sub afCounty_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles afCounty.AccountSelected
        _BondFund = Entity

        LoadContactCombo()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Called only from the timer in the edit modes. It copies the stored transaction and detail
    ''' into the controls and sets _Resident and _BondFund from the entity IDs in the transaction.
    ''' </summary>
    Private Sub LoadBondInfo()

        If _Bond IsNot Nothing Then

            Dim flstResCurr As New FinancialEntityList
            Dim flstBond As New FinancialEntityList

            ' If no entity matches the stored ID, the controls and the field keep whatever they
            ' held before.
            flstResCurr.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Bond.PrimaryEntityID)
            If flstResCurr.Count > 0 Then
                'if the resident exists set the pointer and load the GUI control.
                _Resident = flstResCurr(0)
                afResident.Value = _Resident
                afResident.Text = _Resident.DisplayName
            End If

            flstBond.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Bond.SecEntityID)
            If flstBond.Count > 0 Then
                _BondFund = flstBond(0)
                afCounty.Value = _BondFund
                afCounty.Text = _BondFund.DisplayName
            End If

            'load court date time
            If _BondDetail.CourtDateTime <> #1/1/1900# Then
                ' Both pickers get the same value so that switching the time format later shows
                ' the date either way.
                dtCourtTimeMilitary.Value = _BondDetail.CourtDateTime
                dtCourtDate.Value = _BondDetail.CourtDateTime
            End If

            'load bond offense date
            If _BondDetail.BondOffenseDate <> #1/1/1900# Then
                dtOffenseDate.Value = _BondDetail.BondOffenseDate
            End If

            'load court room
            txtCourtRoom.Text = _BondDetail.Courtroom

            'load amount
            nmAmount.Value = _Bond.WriteAmount

            'load case num
            txtCaseNumber.Text = _BondDetail.CaseNumber
            txtWarrantNumber.Text = _BondDetail.WarrantNumber
            txtCitationNumber.Text = _BondDetail.CitationNumber
            txtArrestNumber.Text = _BondDetail.ArrestNumber
            txtCauseNumber.Text = _BondDetail.CauseNumber

            'load conditions
            chkCondition1.Checked = _BondDetail.Condition1
            chkCondition2.Checked = _BondDetail.Condition2
            chkCondition3.Checked = _BondDetail.Condition3
            chkTenPercentDeposit.Checked = _BondDetail.BondPercentDeposit
            ' The custom-condition checkbox is ticked only for non-empty text.
            If _BondDetail.CustomCondition.Length > 0 Then
                chkCustomCondition.Checked = True
                txtCustomCondition.Text = _BondDetail.CustomCondition
            End If

            'load bond fee
            If _BondDetail.BondFeeAmount > 0 Then

                ' Setting Checked raises the fee checkbox handler, which enables the amount box
                ' unless the mode is EditNoFee.
                chkChargeFee.Checked = True
                nmFeeAmount.Value = _BondDetail.BondFeeAmount

            End If

            'load second bond fee
            If _BondDetail.SecondBondFeeAmount > 0 Then

                chkSecondaryFee.Checked = True
                nmSecondaryFeeAmount.Value = _BondDetail.SecondBondFeeAmount

            End If

            'load contacts
            LoadContactCombo()

            'loop through the combo and select the contact set
            Dim vlist As ValueListItem
            ' Overrides the clerk-of-courts default with the stored contact. If no item matches
            ' the stored ID, the default stays selected.
            For Each vlist In cmbContacts.Items
                If CType(vlist.DataValue, Contact).ContactID = _BondDetail.CourtContactID Then
                    cmbContacts.SelectedItem = vlist
                End If
            Next

            'load comment
            txtComment.Text = _Bond.CommentOrig

            'load type
            For Each vlist In cmbType.Items
                ' BondType is compared as an integer against the enum value stored in each item.
                If CInt(vlist.DataValue) = _Bond.BondType Then
                    cmbType.SelectedItem = vlist
                End If
            Next
        End If
    End Sub

    Private Sub timStartup_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timStartup.Tick
        ' The timer is disabled first so that the tick runs only once.
        timStartup.Enabled = False
        'load the bond info

        If _Mode = Mode.Edit Or _Mode = Mode.EditNoFee Then

            ' Both edit modes load the stored bond. Create mode instead applies the default
            ' agency.
            LoadBondInfo()

        Else
            'Set default court house
            If GlobalSettings.UserOptions.BondAgencyIDDefault("") > 0 Then
                ' Walks the agency dropdown and selects the entry whose EntityID equals the
                ' configured default, but only when that ID is above zero.
                Dim vlist As New ValueListItem
                For Each vlist In afCounty.Items
                    If CType(vlist.DataValue, FinancialEntity).EntityID = GlobalSettings.UserOptions.BondAgencyIDDefault("") Then
                        afCounty.SelectedItem = vlist
                    End If

                Next
            End If
        End If
    End Sub

    Private Sub lblEditAgency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEditAgency.Click
        Dim frmBondFundEdit As New frmBondFundEdit

        ' The agency editor is modal and is disposed here, and the agency dropdown is then rebuilt
        ' so that added or changed agencies appear.
        frmBondFundEdit.ShowDialog()
        frmBondFundEdit.Dispose()
        afCounty.ResetDropdown()
    End Sub

    ''' <summary>
    ''' Unlocks the amount only for a bond with no cleared amount and no child transactions that is
    ''' not voided and is still Unpaid. The checks run in that order, and the first failure shows
    ''' its message and exits.
    ''' </summary>
    Private Sub lblChangeAmount_Click(sender As System.Object, e As System.EventArgs) Handles lblChangeAmount.Click
        If _Bond IsNot Nothing Then
            Dim tlist As New TransactionList
            tlist.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _Bond.TransactionID)
            If _Bond.ClrAmount <> 0 Or tlist.Count > 0 Then
                MessageBox.Show("The amount cannot be changed on a Bond that has been paid or had a payment applied.  You must void the original bond and create a new one to change the amount. ", "Cannot Edit Amount", MessageBoxButtons.OK)
                Return
            End If

            If _Bond.IsVoided Then
                MessageBox.Show("This bond has been voided.  The amount cannot be changed.", "Cannot Change Voided Bond", MessageBoxButtons.OK)
                Return
            End If

            If _BondDetail.BondStatus <> TransactionDetail.BondStatuses.Unpaid Then
                MessageBox.Show("This bond has been cancelled.  The amount cannot be changed.", "Cannot Change Cancelled Bond", MessageBoxButtons.OK)
                Return
            End If

            nmAmount.Enabled = True
        End If
    End Sub

    Private Sub chkTenPercentDeposit_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkTenPercentDeposit.CheckStateChanged
        ' Acts only when the box differs from the stored value. Reverting Checked re-raises this
        ' handler, which then finds the values equal and exits without another message.
        If _Bond IsNot Nothing AndAlso _BondDetail.BondPercentDeposit <> chkTenPercentDeposit.Checked Then
            Dim tlist As New TransactionList
            tlist.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _Bond.TransactionID)
            If _Bond.ClrAmount <> 0 Or tlist.Count > 0 Then
                MessageBox.Show("The 10% deposit value cannot be changed on a bond that has had payments received.  ", "Cannot Edit Amount", MessageBoxButtons.OK)
                ' Puts the box back to the stored setting, because a bond with payments keeps its
                ' original deposit flag.
                chkTenPercentDeposit.Checked = _BondDetail.BondPercentDeposit
                Return
            End If

            If _Bond.IsVoided Then
                MessageBox.Show("This bond has been voided.  The 10% deposit value cannot be changed.", "Cannot Change Voided Bond", MessageBoxButtons.OK)
                chkTenPercentDeposit.Checked = _BondDetail.BondPercentDeposit
                Return
            End If

            If _BondDetail.BondStatus <> TransactionDetail.BondStatuses.Unpaid Then
                MessageBox.Show("This bond has been cancelled.  The 10% deposit value cannot be changed.", "Cannot Change Cancelled Bond", MessageBoxButtons.OK)
                chkTenPercentDeposit.Checked = _BondDetail.BondPercentDeposit
                Return
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies the value from the picker being hidden into the one being shown, so switching format
    ''' keeps the entered court date. An empty picker copies DBNull.
    ''' </summary>
    Private Sub chkMilitaryTime_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMilitaryTime.CheckStateChanged
        If chkMilitaryTime.Checked Then
            If dtCourtDate.Value IsNot System.DBNull.Value Then
                dtCourtTimeMilitary.Value = dtCourtDate.Value

            Else
                dtCourtTimeMilitary.Value = System.DBNull.Value
            End If
            dtCourtDate.Visible = False
            dtCourtTimeMilitary.Visible = True
            dtCourtTimeMilitary.TabStop = True
        ElseIf chkMilitaryTime.Checked = False Then
            If dtCourtTimeMilitary.Value IsNot System.DBNull.Value Then
                dtCourtDate.Value = dtCourtTimeMilitary.Value
            Else
                dtCourtDate.Value = System.DBNull.Value
            End If
            dtCourtDate.Visible = True
            dtCourtTimeMilitary.Visible = False
            dtCourtDate.TabStop = True
        End If
    End Sub

    Private Sub chkChargeFee_CheckStateChanged(sender As Object, e As EventArgs) Handles chkChargeFee.CheckStateChanged
        ' In EditNoFee the fee amounts stay disabled even when LoadBondInfo checks the box.
        If _Mode <> Mode.EditNoFee Then
            nmFeeAmount.Enabled = chkChargeFee.Checked
        End If
    End Sub
    Private Sub chkSecondaryFee_CheckStateChanged(sender As Object, e As EventArgs) Handles chkSecondaryFee.CheckStateChanged
        ' Applies the same EditNoFee rule to the second fee amount.
        If _Mode <> Mode.EditNoFee Then
            nmSecondaryFeeAmount.Enabled = chkSecondaryFee.Checked
        End If
    End Sub
    Private Sub txtCourtRoom_ValueChanged(sender As Object, e As EventArgs) Handles txtCourtRoom.ValueChanged

    End Sub
End Class
