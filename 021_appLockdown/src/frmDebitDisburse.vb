' Runs a dialog that loads a resident's or a pre-booking's money onto one or more debit cards.
' Load finds the cash drawer's bank account and sets up the recipient controls. It then sets the
' amount and caps it at MaximumDebitCards times DebitReleaseAmount. The Save button works in two
' passes: while the swipe form still reports cards needed, Save confirms the recipient and opens
' that form to collect cards. Once no cards are needed, Save loads each card by the tokenized,
' plain card number or encrypted hash path, prints receipts, reports the loaded cards and closes.
' The recipient in _ResidentContact, the account in _BankAccount, the swipe form in
' ucDebitCardRelease1 and the _ConfirmDisburseInfo flag carry state between these passes.
Imports libLockdown
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Callers set Resident, and DisbursePreBooking when disbursing a pre-booking, before showing the
''' form, since Load reads both to pick the amount and the recipient controls.
''' </summary>
Public Class frmDebitDisburse

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.Icon = My.Resources.LockIcon

    End Sub

#Region " Properties "

    ''' <summary>
    ''' The entity whose funds are disbursed; SetPrimaryEntity can also replace it after the form is
    ''' built.
    ''' </summary>
    Private _Resident As FinancialEntity
    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
        End Set
    End Property

    ''' <summary>
    ''' The person receiving the cards. It stays Nothing until chosen, and LoadResidentContacts sets
    ''' it back to Nothing; Save refuses to go on while it is Nothing. In site address mode Load
    ''' fills it with the site's primary contact.
    ''' </summary>
    Private _ResidentContact As Contact = Nothing
    Public Property ResidentContact() As Contact
        Get
            Return _ResidentContact
        End Get
        Set(ByVal value As Contact)
            _ResidentContact = value
        End Set
    End Property

    ''' <summary>
    ''' When set, the amount comes from its total balance, the contact picker is hidden and the
    ''' amount is locked, and FinalizeDisbursement receives the receipt IDs after the cards load.
    ''' </summary>
    Private _DisbursePreBooking As PreBooking
    Public Property DisbursePreBooking() As PreBooking
        Get
            Return _DisbursePreBooking
        End Get
        Set(ByVal value As PreBooking)
            _DisbursePreBooking = value
        End Set
    End Property

#End Region

#Region " Local Variables "

    Private _bSearchNeeded As Boolean = False
    Private _bSingleEntry As Boolean = False
    Private _bIgnoreSelectEvent As Boolean = False
    Private _CloseOnly As Boolean = False

    ''' <summary>
    ''' Collects the swiped or scanned cards and holds ReleaseBalance and MaxReleaseBalance;
    ''' ResetCardSwipe replaces it with a new instance, which discards any cards already collected.
    ''' </summary>
    Private ucDebitCardRelease1 As New frmDebitSwipe
    ''' <summary>
    ''' True until the recipient has been confirmed once, and set back to True when the user answers
    ''' No or cancels the card swipe.
    ''' </summary>
    Private _ConfirmDisburseInfo As Boolean = True
    ''' <summary>
    ''' Assigned only in cmbBankAccount_SelectionChanged; stays Nothing when no account matches the
    ''' cash drawer, and Load then cancels.
    ''' </summary>
    Private _BankAccount As BankAccount

#End Region

    ''' <summary>
    ''' Thrown and caught inside cmdSave_Click, so a missing recipient ends the save with a message
    ''' box instead of reaching the load code.
    ''' </summary>
    Public Class EmptyContactException
        Inherits Exception

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    ''' <summary>
    ''' LoadBankAccounts must run first, because every amount calculation below uses
    ''' _BankAccount.BankAccountID.
    ''' </summary>
    Public Sub frmDebitDisburse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadBankAccounts()
        ' Leaves before anything reads _BankAccount, so the rest of Load can assume an account is
        ' set.
        If _BankAccount Is Nothing Then
            MessageBox.Show("The cash drawer's bank account could not be found among the active drawer accounts.", "Bank Account Not Found")
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If
        ' The picker is shown only when the site address option is off and there is no
        ' pre-booking. Otherwise the picker row is hidden and the SSN field and label move up 30
        ' pixels to fill the gap.
        If Not GlobalSettings.UserOptions.UseSiteAddressOnDebitReleases And _DisbursePreBooking Is Nothing Then
            LoadResidentContacts()
        Else
            cmbContactSelect.Visible = False
            lblDisburseTo.Visible = False
            cmdContacts.Visible = False
            Dim pt As Point
            pt = Me.txtSocialSecurity.Location
            pt.Y -= 30
            Me.txtSocialSecurity.Location = pt
            pt = Me.lblSocialSecurity.Location
            pt.Y -= 30
            Me.lblSocialSecurity.Location = pt

            ' With a pre-booking, _ResidentContact keeps whatever the caller set; if that is
            ' Nothing, Save refuses until a contact exists.
            If _DisbursePreBooking Is Nothing Then _ResidentContact = GlobalSettings.Site.GetPrimaryContact()
        End If

        UcInmateFindDropdown1.Enabled = False

        ' When checked, each receipt is printed a second time with the window receipt flag.
        If GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt Then
            chkWindowReceipt.Visible = True
            chkWindowReceipt.Checked = True
        End If

        Dim nGive As Long

        If _DisbursePreBooking Is Nothing Then
            ' Amounts are in hundredths: the confirmation divides ReleaseBalance by 100 before
            ' showing dollars.
            nGive = Resident.GetMaxDisbursement(_BankAccount.BankAccountID, GlobalSettings.UserOptions.IgnoreDebtCheckDisburse)
        Else
            nGive = _DisbursePreBooking.GetTotalBalance
        End If

        nmAmount.Value = nGive

        Dim nCardsMax As Long = GlobalSettings.UserOptions.MaximumDebitCards
        Dim nCardValue As Long = GlobalSettings.UserOptions.DebitReleaseAmount

        ' For example, 3 cards at 50000 each give a cap of 150000, which is $1,500.00. A 0 in
        ' either setting gives 0, which later checks treat as no cap.
        Dim nMaxLimit As Long = nCardsMax * nCardValue

        Dim res As MsgBoxResult

        ' The question is asked only when the amount is over a nonzero cap; otherwise res keeps
        ' its default and is not read.
        If nMaxLimit > 0 Then
            If nGive > nMaxLimit Then
                res = MessageBox.Show("Current settings only allow for " & MoneyFormat(nMaxLimit) & " to be released by debit cards." & vbCrLf & "This will leave " & MoneyFormat(nGive - nMaxLimit) & " on the account." & vbCrLf & "Do you wish to continue with release?", "Max limit reached", MessageBoxButtons.YesNo)
            End If
        End If

        ' Trace: nGive 200000 and cap 150000; Yes sets the amount to 150000, and No closes the
        ' form. Each assignment to nmAmount.Value also runs the ValueChanged handler, which clamps
        ' the value and updates the card count text.
        If nGive <= nMaxLimit OrElse nMaxLimit = 0 Then
            nmAmount.Value = nGive
        ElseIf res = MsgBoxResult.Yes Then
            nmAmount.Value = nMaxLimit
        Else
            Me.Close()
        End If

        ' Runs after the amount is settled, so the swipe form starts with the final amount.
        ResetCardSwipe()

    End Sub

    ''' <summary>
    ''' Builds a new swipe form and gives it MaxReleaseBalance, the smaller of the available amount
    ''' and the cap, and ReleaseBalance, the current amount. It unlocks the recipient fields, or
    ''' locks them for a pre-booking, then reloads the contacts. In picker mode that reload clears
    ''' the chosen recipient, so after a cancelled swipe the user has to pick one again.
    ''' </summary>
    Private Sub ResetCardSwipe()

        ' The button reads Scan when the barcode scanner option is on, and Swipe otherwise.
        Dim sMyStringValue As String = "Swipe"

        If GlobalSettings.UserOptions.DebitCardBarcodeScanner Then
            sMyStringValue = "Scan"
        End If
        cmdSave.Text = sMyStringValue

        ucDebitCardRelease1 = New frmDebitSwipe()
        Dim nCardsMax As Long = GlobalSettings.UserOptions.MaximumDebitCards
        Dim nCardValue As Long = GlobalSettings.UserOptions.DebitReleaseAmount
        Dim nGive As Long

        If _DisbursePreBooking Is Nothing Then
            nGive = Resident.GetMaxDisbursement(_BankAccount.BankAccountID, GlobalSettings.UserOptions.IgnoreDebtCheckDisburse)
        Else
            nGive = _DisbursePreBooking.GetTotalBalance
        End If

        Dim nMaxLimit As Long = nCardsMax * nCardValue

        ' When nGive equals the cap, both branches give the same value; with cap 0 the available
        ' amount is the only limit.
        If nGive < nMaxLimit OrElse nMaxLimit = 0 Then
            ucDebitCardRelease1.MaxReleaseBalance = nGive
        Else
            ucDebitCardRelease1.MaxReleaseBalance = nMaxLimit
        End If
        ucDebitCardRelease1.ReleaseBalance = nmAmount.Value

        txtSocialSecurity.Enabled = True
        If _DisbursePreBooking Is Nothing Then
            cmbContactSelect.Enabled = True
        Else
            cmbContactSelect.Enabled = False
            nmAmount.Enabled = False
        End If

        LoadResidentContacts()

    End Sub

    ''' <summary>
    ''' bLastCommitted is a Static local, so it keeps its value between calls on the same form.
    ''' Reselecting the current entity only records the Committed flag and returns. The one
    ''' exception is a committed call after an uncommitted one, which goes through. Trace for one
    ''' entity: uncommitted call returns early; committed call runs fully; a second committed call
    ''' returns early.
    ''' </summary>
    Public Function SetPrimaryEntity(ByRef Value As FinancialEntity, ByVal Committed As Boolean) As Boolean
        Static bLastCommitted As Boolean = False
        Try
            If Not _Resident Is Nothing Then
                If Value.EntityID = _Resident.EntityID Then
                    If Not Committed Or bLastCommitted Then
                        bLastCommitted = Committed
                        Exit Function
                    End If
                End If
            End If

            bLastCommitted = Committed

            ' BeforeNewInmate and AfterNewInmate are empty overridable hooks that bracket the
            ' switch, so derived forms can act on either side of it.
            BeforeNewInmate(Value, Committed)
            _Resident = Value
            UcInmateStatus1.Inmate = _Resident

            If Committed Then
                If Not _Resident Is Nothing Then
                    _bIgnoreSelectEvent = True

                    ' Site funds are searched only when the dropdown's current item is not already
                    ' this entity. The search resets the dropdown with site funds shown, waits 200
                    ' ms and processes pending messages, then looks up the fund.
                    If _Resident.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund Then
                        Dim bNeedSearch As Boolean = True

                        If UcInmateFindDropdown1.SelectedIndex >= 0 Then
                            If DirectCast(UcInmateFindDropdown1.SelectedItem.DataValue, libLockdown.FinancialEntity).EntityID = _Resident.EntityID Then
                                bNeedSearch = False
                            End If
                        End If

                        If bNeedSearch Then
                            UcInmateFindDropdown1.ShowSiteFunds = True
                            UcInmateFindDropdown1.ResetDropdown()
                            Threading.Thread.Sleep(200)
                            Application.DoEvents()
                            UcInmateFindDropdown1.FindSiteFund(_Resident.EntityID)
                        End If
                    Else
                        ' Entities that are not site funds are found by their resident ID string.
                        UcInmateFindDropdown1.FindResident(_Resident.ResidentIDString, False, True)
                    End If

                    ' _bSingleEntry is never set in this form, so this branch enables the dropdown
                    ' unless a derived form or other code sets it.
                    If _bSingleEntry And _Resident.EntityID > 0 Then
                        UcInmateFindDropdown1.Enabled = False
                    Else
                        UcInmateFindDropdown1.Enabled = True
                    End If

                    _bIgnoreSelectEvent = False

                End If
            End If

            AfterNewInmate(Committed)

        Catch ex As Exception
            modGeneral.MsgBoxLog("Selection Error", ErrorMsgType.ErrorMsg, "Try selecting a different account and then the desired account again.", "There has been an error selecting this account." & vbCrLf & ex.Message)
        End Try
    End Function

    Protected Overridable Sub BeforeNewInmate(ByVal Inmate As libLockdown.FinancialEntity, ByVal Committed As Boolean)
    End Sub

    Protected Overridable Sub AfterNewInmate(ByVal Committed As Boolean)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Recipient checks and confirmation come first. Then either the cards are loaded or the swipe
    ''' form opens, depending on whether the swipe form still needs cards.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim sOutput As String = ""
        Dim lTotalBalance As Long
        Dim lResidentSignature As Long

        Try

            If IsNothing(_ResidentContact) Then
                Throw New EmptyContactException("The resident does not have a contact set.  Please set the contact to carry out this transaction.")
            End If

            Dim sComment As String = txtComment.Text.Trim()
            Dim sContactName As String = String.Empty

            ' A primary contact stands for the resident, so the resident's own name is shown;
            ' other contacts use their own name parts.
            If _ResidentContact.Type = libLockdown.Contact.ContactType.Primary Then
                sContactName = _Resident.Name
            Else
                sContactName = _ResidentContact.LastName & ", " & _ResidentContact.FirstName & " " & _ResidentContact.MiddleName & " " & _ResidentContact.SurName
            End If
            If ValidForm() Then
                Dim lResult As Windows.Forms.DialogResult

                ' The confirmation box appears only once per recipient. It is shown again only
                ' after a No answer or a cancelled swipe sets the flag back to True.
                If _ConfirmDisburseInfo = False Then
                    lResult = Windows.Forms.DialogResult.Yes
                Else
                    Dim sMsg As String
                    ' For example, a ReleaseBalance of 12345 is shown as $123.45.
                    sMsg = "Are you sure this is the person receiving the disbursement?" & vbCrLf & vbCrLf & "Name: " & sContactName & vbCrLf & "Street Address:  " & _ResidentContact.HomeStreet & vbCrLf & "City:  " & _ResidentContact.HomeCity & vbCrLf & "State:  " & _ResidentContact.HomeState.ToUpper & vbCrLf & "Zip Code:  " & _ResidentContact.HomeZIP & vbCrLf & "SSN:  " & txtSocialSecurity.Text & vbCrLf & "Phone#:  " & _ResidentContact.HomePhoneScrubbed & vbCrLf & "Birthday:  " & _ResidentContact.Birthday & vbCrLf & "Amount:  " & (ucDebitCardRelease1.ReleaseBalance / 100).ToString("$0.00") & vbCrLf
                    lResult = MessageBox.Show(sMsg, "Confirm Disbursement Information", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                    _ConfirmDisburseInfo = False
                End If

                If lResult = Windows.Forms.DialogResult.Yes = True Then
                    ' Locks the recipient fields so the cards load for the confirmed person and
                    ' SSN.
                    cmbContactSelect.Enabled = False
                    txtSocialSecurity.Enabled = False
                    ' Zero cards needed means the swipe form has collected every card, so this
                    ' press loads them; otherwise the Else branch opens the swipe form.
                    If ucDebitCardRelease1.CardsNeeded = 0 Then
                        Try
                            lTotalBalance = ucDebitCardRelease1.ReleaseBalance
                            Dim lReceiptList As New List(Of Long)
                            If GlobalSettings.UserOptions.DebitCardBarcodeScanner Then
                                Dim lDebitReceipts As New List(Of Long)

                                'Need to make sure all info is gotten from the user before starting the transactions
                                If DebitCardsTokenized.InformationIsNeeded(_Resident, _ResidentContact) Then
                                    Dim frmInformationNeeded As New frmDebitReleaseInformationNeeded(_Resident, _ResidentContact, True)
                                    If frmInformationNeeded.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                                        MsgBox("Canceling debit disburse, information is still needed.", MsgBoxStyle.Exclamation, "Error")
                                        ' Exit Sub still passes through the Finally below. No card
                                        ' has been loaded at this point, so sOutput is empty and
                                        ' only the close with Cancel happens.
                                        Exit Sub
                                    End If
                                End If

                                ' The tokenized path hands the whole amount and the card proxies
                                ' to DoDebitDisburse. That call appends the loaded cards to
                                ' sOutput and fills lDebitReceipts, and each receipt is printed
                                ' here.
                                DebitCardsTokenized.DoDebitDisburse(ucDebitCardRelease1.CardProxys, lTotalBalance, _Resident, _ResidentContact, sOutput, lDebitReceipts)
                                lReceiptList.AddRange(lDebitReceipts)
                                For Each receipt In lDebitReceipts
                                    PrintReceipt(ViewPrintEnum.Print, receipt, False, False)
                                    If chkWindowReceipt.Checked Then PrintReceipt(ViewPrintEnum.Print, receipt, True, False)
                                Next

                            ElseIf Not GlobalSettings.UserOptions.CreditCardReaderIsEncrypted Then
                                ' Each card gets DebitReleaseAmount while the remaining amount is
                                ' strictly greater than it; the next card gets what is left. Trace
                                ' with 5000 per card and 10000 in total: the first card gets 5000,
                                ' leaving 5000, and the second card gets the remaining 5000
                                ' through the ElseIf branch.
                                For Each sCardNumber As String In ucDebitCardRelease1.CardNumbers
                                    If lTotalBalance > GlobalSettings.UserOptions.DebitReleaseAmount AndAlso lTotalBalance > 0 Then
                                        'Release full amount to first card
                                        lTotalBalance -= GlobalSettings.UserOptions.DebitReleaseAmount

                                        _Resident.ReleaseDebitCard(Nothing, GlobalSettings.UserOptions.DebitCardLibrary, sCardNumber, _ResidentContact.HomeStreet, "", _ResidentContact.HomeCity, _ResidentContact.HomeState, _ResidentContact.HomeZIP, txtSocialSecurity.Value.ToString, _ResidentContact.HomePhoneScrubbed, GlobalSettings.UserOptions.DebitReleaseAmount, sComment, _BankAccount.BankAccountID, False, GlobalSettings.UserOptions.CreditCardReaderIsEncrypted, Nothing, Nothing, Nothing, lResidentSignature, _ResidentContact, FinancialEntity.ResidentReleaseType.DebitDisburse)
                                        sOutput &= vbCrLf & sCardNumber & " loaded with " & MoneyFormat(GlobalSettings.UserOptions.DebitReleaseAmount)

                                        PrintReceipt(ViewPrintEnum.Print, lResidentSignature, False, False)
                                        If chkWindowReceipt.Checked Then PrintReceipt(ViewPrintEnum.Print, lResidentSignature, True, False)

                                    ElseIf lTotalBalance > 0 Then

                                        'Release remaining balance on last card
                                        _Resident.ReleaseDebitCard(Nothing, GlobalSettings.UserOptions.DebitCardLibrary, sCardNumber, _ResidentContact.HomeStreet, "", _ResidentContact.HomeCity, _ResidentContact.HomeState, _ResidentContact.HomeZIP, txtSocialSecurity.Value.ToString, _ResidentContact.HomePhoneScrubbed, lTotalBalance, sComment, _BankAccount.BankAccountID, False, GlobalSettings.UserOptions.CreditCardReaderIsEncrypted, Nothing, Nothing, Nothing, lResidentSignature, _ResidentContact, FinancialEntity.ResidentReleaseType.DebitDisburse)
                                        sOutput &= vbCrLf & sCardNumber & " loaded with " & MoneyFormat(lTotalBalance)

                                        PrintReceipt(ViewPrintEnum.Print, lResidentSignature, False, False)
                                        If chkWindowReceipt.Checked Then PrintReceipt(ViewPrintEnum.Print, lResidentSignature, True, False)

                                    End If
                                    ' The lResidentSignature passed to ReleaseDebitCard is printed
                                    ' and collected as the receipt ID for the pre-booking.
                                    lReceiptList.Add(lResidentSignature)
                                Next

                            Else
                                ' The encrypted path walks the KSNHash keys in order; each key
                                ' goes in as byHash and its mapped value as CardHash. sCardNumber
                                ' stays empty, so the success lines have no card number. The
                                ' amount is split across cards as in the path above.
                                For Each byHash As Byte() In ucDebitCardRelease1.KSNHash.Keys
                                    Dim sCardNumber As String = ""
                                    Dim CardHash As Byte()
                                    If GlobalSettings.UserOptions.CreditCardReaderIsEncrypted Then
                                        CardHash = ucDebitCardRelease1.KSNHash(byHash)
                                    End If
                                    If lTotalBalance > GlobalSettings.UserOptions.DebitReleaseAmount AndAlso lTotalBalance > 0 Then
                                        'Release full amount to first card
                                        lTotalBalance -= GlobalSettings.UserOptions.DebitReleaseAmount

                                        _Resident.ReleaseDebitCard(Nothing, GlobalSettings.UserOptions.DebitCardLibrary, sCardNumber, _ResidentContact.HomeStreet, "", _ResidentContact.HomeCity, _ResidentContact.HomeState, _ResidentContact.HomeZIP, txtSocialSecurity.Value.ToString, _ResidentContact.HomePhoneScrubbed, GlobalSettings.UserOptions.DebitReleaseAmount, sComment, _BankAccount.BankAccountID, False, GlobalSettings.UserOptions.CreditCardReaderIsEncrypted, byHash, Nothing, CardHash, lResidentSignature, _ResidentContact, FinancialEntity.ResidentReleaseType.DebitDisburse)
                                        sOutput &= vbCrLf & sCardNumber & " loaded with " & MoneyFormat(GlobalSettings.UserOptions.DebitReleaseAmount)

                                        PrintReceipt(ViewPrintEnum.Print, lResidentSignature, False, False)
                                        If chkWindowReceipt.Checked Then PrintReceipt(ViewPrintEnum.Print, lResidentSignature, True, False)

                                    ElseIf lTotalBalance > 0 Then

                                        'Release remaining balance on last card
                                        _Resident.ReleaseDebitCard(Nothing, GlobalSettings.UserOptions.DebitCardLibrary, sCardNumber, _ResidentContact.HomeStreet, "", _ResidentContact.HomeCity, _ResidentContact.HomeState, _ResidentContact.HomeZIP, txtSocialSecurity.Value.ToString, _ResidentContact.HomePhoneScrubbed, lTotalBalance, sComment, _BankAccount.BankAccountID, False, GlobalSettings.UserOptions.CreditCardReaderIsEncrypted, byHash, Nothing, CardHash, lResidentSignature, _ResidentContact, FinancialEntity.ResidentReleaseType.DebitDisburse)
                                        sOutput &= vbCrLf & sCardNumber & " loaded with " & MoneyFormat(lTotalBalance)

                                        PrintReceipt(ViewPrintEnum.Print, lResidentSignature, False, False)
                                        If chkWindowReceipt.Checked Then PrintReceipt(ViewPrintEnum.Print, lResidentSignature, True, False)

                                    End If
                                    lReceiptList.Add(lResidentSignature)
                                Next
                            End If
                            ' Reached only when every card loaded without an exception, so a
                            ' partial failure never finalizes the pre-booking.
                            If _DisbursePreBooking IsNot Nothing Then
                                _DisbursePreBooking.FinalizeDisbursement(lReceiptList)
                            End If
                        Catch ex As DebitCardLoadException
                            Dim error_form As New frmErrorBox()
                            error_form.ErrorTitle = "DEBIT CARD ERROR"
                            error_form.MsgType = frmErrorBox.ErrorMsgType.InformationMsg
                            error_form.ReasonMsg = ex.Message
                            error_form.ButtonText = "OK"
                            If error_form.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                Dim frmDebitAccountInquiry As New frmDebitAccountInquiry()
                                frmDebitAccountInquiry.ShowDialog(Me)
                            End If
                        Catch ex As Exception
                            Dim error_form As New frmErrorBox()
                            error_form.ErrorTitle = "DEBIT CARD ERROR"
                            error_form.MsgType = frmErrorBox.ErrorMsgType.ErrorMsg
                            error_form.UserActionMsg = "Please correct the errors below or wait a few minutes and attempt the release again; if you do not know how to correct the errors below, or if after trying again the transaction still fails, please call Technical Support for assistance."
                            error_form.ReasonMsg = ex.Message
                            error_form.ShowDialog()
                        Finally

                            ' Finally runs after every load attempt, including one that fails part
                            ' way and the Exit Sub above. sOutput then lists only the cards that
                            ' did load, and the form closes with OK only when a card loaded.
                            If sOutput.Trim.Length > 0 Then
                                Dim sAlertMSG As String = "Please hand the recipient the following cards, which released successfully: " & sOutput
                                DisplayMessage("Disbursement Success", sAlertMSG, sAlertMSG, frmErrorBox.ErrorMsgType.InformationMsg)

                                Dim nCardsMax As Long = GlobalSettings.UserOptions.MaximumDebitCards
                                Dim nCardValue As Long = GlobalSettings.UserOptions.DebitReleaseAmount

                                Dim nMaxLimit As Long = nCardsMax * nCardValue

                                ' Example: with a cap of 150000 and an entered amount of 200000,
                                ' this tells the user that only $1,500.00 was disbursed.
                                If nMaxLimit > 0 AndAlso nmAmount.Value > nMaxLimit Then
                                    sAlertMSG = "The total amount entered is greater than the total amount allowed." & vbCrLf & "Only " & MoneyFormat(nMaxLimit) & " was disbursed from the inmate."
                                    DisplayMessage("Amount Exceeded", sAlertMSG, sAlertMSG, frmErrorBox.ErrorMsgType.InformationMsg)
                                End If

                            End If
                            If sOutput.Trim.Length > 0 Then
                                DialogResult = Windows.Forms.DialogResult.OK
                            Else
                                DialogResult = Windows.Forms.DialogResult.Cancel
                            End If
                            Me.Close()
                        End Try
                    Else
                        ' The swipe form gets the current amount and is shown modally to collect
                        ' cards.
                        ucDebitCardRelease1.ReleaseBalance = nmAmount.Value
                        ucDebitCardRelease1.ShowDialog()

                        ' Cancelling throws away the collected cards by building a new swipe form
                        ' and asks for the recipient to be confirmed again.
                        If ucDebitCardRelease1.DialogResult = Windows.Forms.DialogResult.Cancel Then
                            MessageBox.Show("Card swipe canceled.  Any swiped Debit Cards will not be loaded.", "Swipe Canceled")
                            ResetCardSwipe()
                            _ConfirmDisburseInfo = True
                            Exit Sub
                        End If

                        If ucDebitCardRelease1.CardsSwiped > 1 Then
                            lblCardReleaseInformation.Text = "Debit Cards Loaded.  Please click 'Save' to continue."
                        Else
                            lblCardReleaseInformation.Text = "Debit Card Loaded.  Please click 'Save' to continue."
                        End If

                        ' The amount is locked after cards are collected so it cannot differ from
                        ' what the cards will carry; the next Save press loads them.
                        nmAmount.Enabled = False
                        cmdSave.Text = "Save"
                    End If
                Else
                    ' After a No answer the contact list reloads, which clears the selection, and
                    ' the confirmation box will appear again.
                    LoadResidentContacts()
                    _ConfirmDisburseInfo = True
                End If
            End If
        Catch ex As EmptyContactException
            ' Only the missing contact exception is caught here; the card loading exceptions are
            ' handled by the inner Try.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "No Contact Set")

        End Try


    End Sub

    ''' <summary>
    ''' Shows a modal frmErrorBox owned by this form; the success notices pass the same text as both
    ''' the action and the reason.
    ''' </summary>
    Private Sub DisplayMessage(ByVal Title As String, ByVal Message As String, ByVal ReasonMessage As String, ByVal MessageMode As frmErrorBox.ErrorMsgType)

        Dim frmError As New frmErrorBox
        frmError.ErrorTitle = Title
        frmError.MsgType = MessageMode
        frmError.UserActionMsg = Message
        frmError.ReasonMsg = ReasonMessage
        frmError.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Lists every account sorted by name and selects the one whose ID matches the cash drawer's
    ''' account; the label shows that account's name. _BankAccount is assigned only in the
    ''' SelectionChanged handler, so Load depends on this selection raising that event. The combo
    ''' box always ends hidden, and the label is hidden too when there is only one account.
    ''' </summary>
    Private Sub LoadBankAccounts()

        Dim lvi As ValueListItem
        Dim lstAccounts As New BankAccountList
        lstAccounts.DBFind(BankAccountList.DBFindEnum.All, "0")

        cmbBankAccount.Items.Clear()
        cmbBankAccount.Visible = True
        lblBankAccount.Visible = True

        lstAccounts.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)

        Dim Acct As BankAccount
        Dim nIndex As Long

        For Each Acct In lstAccounts
            lvi = New ValueListItem With {
                .DisplayText = Acct.AccountName,
                .DataValue = Acct
            }
            cmbBankAccount.Items.Add(lvi)
            If GlobalSettings.CashDrawer.BankAccountID = Acct.BankAccountID Then
                cmbBankAccount.SelectedIndex = nIndex
                lblBankAccount.Text = Acct.AccountName
            End If
            ' Reports each account with its position in the list so that subscribers can act on
            ' it.
            RaiseEvent BankAccountLoaded(Acct, nIndex)
            nIndex += 1
        Next

        If lstAccounts.Count = 1 Then
            lblBankAccount.Visible = False
        End If
        cmbBankAccount.Visible = False

    End Sub

    Private Sub cmbBankAccount_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBankAccount.SelectionChanged
        ' The item's DataValue is the BankAccount object itself, set in LoadBankAccounts.
        _BankAccount = CType(cmbBankAccount.Value, BankAccount)
        RaiseEvent BankAccountSelectionChanged()
    End Sub

    ''' <summary>
    ''' Lets derived forms hide both the label and the combo box.
    ''' </summary>
    Protected Sub HideBankAccountDisplay()
        lblBankAccount.Visible = False
        cmbBankAccount.Visible = False
    End Sub

    Public Event BankAccountLoaded(ByVal Bankacount As BankAccount, ByVal Index As Integer)
    Public Event BankAccountSelectionChanged()
    Public Event lblBatchEntryClick()
    Public Event ResidentContactSelectionChanged()
    Public Event ResidentContactLoaded(ByVal ResidentContact As Contact, ByVal Index As Integer)

    ''' <summary>
    ''' Clicking the label swaps in the combo box, so the user can pick a different account, which
    ''' goes through the selection handler.
    ''' </summary>
    Private Sub lblBankAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBankAccount.Click
        lblBankAccount.Visible = False
        cmbBankAccount.Visible = True
    End Sub

    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click
        UcInmateFindDropdown1.ActivateSearchOptionMenu()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles ValueChanged, so it runs on every change to the amount,
    ''' including assignments in code. A value above the maximum disbursement is reset to it, which
    ''' runs this handler again with a value in range. Save is enabled only for positive amounts.
    ''' Card count example: 12000 at 5000 per card gives Ceiling(2.4), which is 3 cards.
    ''' </summary>
    Private Sub nmAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAmount.ValueChanged
        Dim nMax As Long = Resident.GetMaxDisbursement(_BankAccount.BankAccountID, GlobalSettings.UserOptions.IgnoreDebtCheckDisburse)
        If nmAmount.Value > nMax AndAlso nmAmount.Value > 0 Then
            nmAmount.Value = nMax
            cmdSave.Enabled = True
        ElseIf nmAmount.Value > 0 Then
            cmdSave.Enabled = True
        Else
            cmdSave.Enabled = False
        End If

        ucDebitCardRelease1.ReleaseBalance = nmAmount.Value

        Dim nNumberOfCardsRequired As Integer = Math.Ceiling(nmAmount.Value / GlobalSettings.UserOptions.DebitReleaseAmount)

        If nmAmount.Value > 0 Then
            lblCardReleaseInformation.Text = "This disbursement will take " & nNumberOfCardsRequired & " card" & IIf(nNumberOfCardsRequired = 1, ".", "s.")
        Else
            lblCardReleaseInformation.Text = "Disbursing no money.  Please click 'Close'."
        End If

    End Sub

    Private Sub nmAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nmAmount.KeyPress
        ' Enter moves to the comment field instead of going to another control.
        If e.KeyChar = Chr(13) Then
            txtComment.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub cmdFix_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the contact editor modally, saves the resident's contacts and reloads the list; the
    ''' reload clears the current recipient.
    ''' </summary>
    Private Sub cmdContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdContacts.Click
        Dim frmContacts As New frmResidentContacts()

        frmContacts.Entity = _Resident
        frmContacts.UcContactList1.IsDuringDisbursement = True
        frmContacts.TopMost = True
        frmContacts.StartPosition = FormStartPosition.CenterScreen

        frmContacts.ShowDialog()
        frmContacts.UcContactList1.SaveContacts(_Resident.EntityID)
        LoadResidentContacts()
    End Sub

    ''' <summary>
    ''' The add entry is recognized by its text, because its DataValue is an empty Contact that must
    ''' not become the recipient. A primary contact fills in the resident's SSN when one is on file.
    ''' Any other choice shows "--", which ValidForm rejects for non-primary contacts.
    ''' </summary>
    Private Sub cmbContactSelect_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbContactSelect.SelectionChanged
        If Not IsNothing(cmbContactSelect.Value) Then
            If Not cmbContactSelect.Text = "Add New Disburse Contact..." Then
                _ResidentContact = DirectCast(cmbContactSelect.Value, libLockdown.Contact)
                If _ResidentContact.Type = libLockdown.Contact.ContactType.Primary AndAlso Not _Resident.SocialSecurityID = String.Empty Then
                    txtSocialSecurity.Text = _Resident.SocialSecurityID
                Else
                    txtSocialSecurity.Text = "--"
                End If
            Else

                txtSocialSecurity.Text = "--"

                ' The new contact is tied to the resident's EntityID before editing, and the list
                ' reloads afterwards so the new contact appears.
                Dim cl As New ContactList
                Dim c As Contact = cl.NewContact
                c.EntityID = _Resident.EntityID
                Dim frm As New frmShortContactEdit
                frm.IsDuringDisbursement = True
                frm.Contact = c
                frm.IsNewEntity = False
                frm.TopMost = True
                frm.Mode = frmShortContactEdit.EntryMode.Resident
                frm.ShowDialog()
                LoadResidentContacts()
            End If

            RaiseEvent ResidentContactSelectionChanged()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same condition as Load; in site address or pre-booking mode it does nothing and
    ''' keeps the contact already set. Only primary and disbursement contacts are listed, sorted by
    ''' last name. The primary entry shows the resident's own name and ID.
    ''' </summary>
    Private Sub LoadResidentContacts()

        If Not GlobalSettings.UserOptions.UseSiteAddressOnDebitReleases And _DisbursePreBooking Is Nothing Then

            Dim lstResident As New ContactList()
            lstResident.DBFind(ContactList.DBFindEnum.ByEntityID, _Resident.EntityID)

            Dim lvi As ValueListItem
            Dim ent As Contact
            Dim nIndex As Long
            Dim enmr As Collections.Generic.IEnumerator(Of Contact)

            cmbContactSelect.Items.Clear()

            lstResident.ActivateFilter(, "LastName ASC")
            enmr = lstResident.GetEnumerator

            While enmr.MoveNext
                ent = enmr.Current
                If ent.Type = Contact.ContactType.Primary OrElse ent.Type = Contact.ContactType.DisbursementContact Then
                    lvi = New ValueListItem
                    If Not ent.Type = Contact.ContactType.Primary Then
                        lvi.DisplayText = ent.LastName & ",  " & ent.FirstName & " " & ent.MiddleName & " " & ent.SurName
                    Else

                        lvi.DisplayText = _Resident.LastName & ",  " & _Resident.FirstName & " " & _Resident.MiddleName & " " & _Resident.SurName & " : " & _Resident.ResidentIDString

                    End If

                    lvi.DataValue = ent
                    cmbContactSelect.Items.Add(lvi)

                    RaiseEvent ResidentContactLoaded(ent, nIndex)

                    nIndex += 1
                End If
            End While

            ' create option to add new contact during disbursement

            lvi = New ValueListItem
            ' This entry is always added last; the selection handler matches this exact text.
            lvi.DisplayText = "Add New Disburse Contact..."
            lvi.DataValue = New libLockdown.Contact
            cmbContactSelect.Items.Add(lvi)

            ' Clearing the recipient and SSN forces a new choice after every reload, so a stale
            ' contact is never used.
            _ResidentContact = Nothing
            txtSocialSecurity.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Runs three checks in order and stops at the first failure, each with its own message: a
    ''' recipient is chosen, a non-primary recipient has an SSN other than "--", and the comment is
    ''' not blank. An exception during the checks also counts as a failure.
    ''' </summary>
    Private Function ValidForm() As Boolean
        Dim bDisplayMessage As Boolean = False
        Dim bHasError As Boolean = False
        Try

            If Not bHasError Then
                If IsNothing(_ResidentContact) Then
                    MsgBox("Please select the person receiving this disbursement.", MsgBoxStyle.Exclamation, "Recipient Not Selected")
                    bHasError = True
                End If
            End If


            If Not bHasError Then
                If Not _ResidentContact.Type = Contact.ContactType.Primary Then
                    If txtSocialSecurity.Text = "--" Then
                        MsgBox("Please enter the social security number of the person receiving the disbursement.", MsgBoxStyle.Exclamation, "Missing SSN")
                        bHasError = True
                    End If
                End If
            End If


            If Not bHasError Then
                If txtComment.Text.Trim = String.Empty Then
                    MsgBox("Please enter a comment for this disbursement.", MsgBoxStyle.Exclamation, "Missing Comment")
                    bHasError = True
                End If
            End If

        Catch ex As Exception
            MsgBoxLog("Error Validating", ErrorMsgType.ErrorMsg, "Try saving this transaction again in a few minutes.  If the problem persists, contact technical support.", "There has been an error validating the information." & vbCrLf & ex.Message)
            bHasError = True
        End Try

        If bHasError Then ValidForm = False Else ValidForm = True

    End Function

End Class
