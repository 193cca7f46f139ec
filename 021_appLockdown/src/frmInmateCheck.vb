' A check-writing form built on the shared transaction-entry form. When a resident or account is
' picked, it fills the embedded check control with contacts, a default amount and a week of recent
' transactions. On save it validates, records the check disbursement and prints the check and
' receipts. For residents paid from the savings bank account at another cash drawer, saving first
' asks for mandatory and voluntary savings amounts. It then moves those amounts and writes the
' check in one database transaction. The public properties pass straight through to the check
' control, and changing the bank account reloads the resident and assigns a new check number.
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class frmInmateCheck
    Inherits frmTransactionEntry

    Public Sub New()

        ' 此為設計工具所需的呼叫。
        InitializeComponent()

        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。
        Icon = My.Resources.LockIcon

    End Sub

    ''' <summary>
    ''' Committed is False while a resident is only being loaded and True once chosen. An
    ''' uncommitted load turns off the check control's validation while its fields are filled, and
    ''' only a committed load moves focus to the control.
    ''' </summary>
    Protected Overrides Sub AfterNewInmate(ByVal Committed As Boolean)
        Try
            If Me.DesignMode = False Then
                UcCheck1.Entity = PrimaryEntity
            End If
            If PrimaryEntity IsNot Nothing Then
                If Committed = False Then
                    UcCheck1.SkipValidation = True
                End If
                ' In damaged-check mode the payee is fixed text and no contact list is loaded. An
                ' EntityID of 0 also skips the contact list.
                If DamagedCheckMode = True Then
                    UcCheck1.PayTo = "LOST OR DAMAGED CHECK"
                Else
                    If PrimaryEntity.EntityID <> 0 Then
                        Dim q As New ContactList
                        q.DBFind(ContactList.DBFindEnum.ByEntityID, PrimaryEntity.EntityID)
                        ' Keeps only active contacts, ordered by type, last name, first name, then
                        ' contact ID.
                        q.ActivateFilter("IsActive = 1", "Type ASC, LastName ASC, FirstName ASC, ContactID ASC", DataViewRowState.CurrentRows)
                        UcCheck1.ContactList = q
                    End If
                End If

                ' The default amount is the resident's maximum disbursement for the selected bank
                ' account, or 0 when no bank account is selected.
                If _BankAccount IsNot Nothing Then
                    UcCheck1.Amount = PrimaryEntity.GetMaxDisbursement(_BankAccount.BankAccountID)
                Else
                    UcCheck1.Amount = 0
                End If
                ' Validation is re-enabled here whether or not it was turned off above.
                UcCheck1.SkipValidation = False
            End If

            If Committed = True Then UcCheck1.Focus()

            ' Shows the resident's transactions from seven days before the current moment up to
            ' now in the status panel.
            If PrimaryEntity IsNot Nothing Then
                If PrimaryEntity.EntityID > 0 Then
                    Dim q As New TransactionList
                    q.DBFind(TransactionList.DBFindEnum.ByEntityID_ALL, PrimaryEntity.EntityID, 0, Date.Now.AddDays(-7), Now())
                    UcInmateStatus1.DisplayTransaction = q
                End If
            End If

            ' This runs after the default amount is set, so damaged-check mode always ends with an
            ' amount of 0. It also stops the finder's selection timer.
            If UcCheck1.DamagedCheckMode = True Then
                UcCheck1.Amount = 0
                UcInmateFindDropdown1.timSelectEvent.Enabled = False
            End If
        Catch ex As Exception
            ' Turns validation back on so a failed load does not leave it off.
            UcCheck1.SkipValidation = False
            MsgBoxLog("Error Loading Resident", ErrorMsgType.ErrorMsg, "Try selecting the resident again.  If the problem persists, contact technical support.", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs three checks in order, and a later check is skipped once an earlier one fails, so only
    ''' the first problem is shown. The bank-account check must come first because the last check
    ''' reads _BankAccount.BankAccountID. Any exception counts as invalid.
    ''' </summary>
    Protected Overrides Function ValidForm() As Boolean
        Dim FunctionReturn As Boolean = False
        Dim bCancel As Boolean = False

        Try
            'Validate bank account
            If Not bCancel Then
                If _BankAccount Is Nothing Then
                    MessageBox.Show("Please select a bank account. ", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    bCancel = True
                End If
            End If

            'Validate Account Number

            If Not bCancel Then
                If PrimaryEntity Is Nothing Then
                    MsgBox("Please select an account.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "No Account Selected")
                    bCancel = True
                ElseIf PrimaryEntity.EntityID < 1 Then
                    MsgBox("Please select an account.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "No Account Selected")
                    bCancel = True
                End If
            End If

            'Validate data
            If Not bCancel Then
                bCancel = Not UcCheck1.ValidForm(_BankAccount.BankAccountID)
            End If
        Catch ex As Exception
            MsgBoxLog("Error Validating", ErrorMsgType.ErrorMsg, "Try saving this transaction again in a few minutes.  If the problem persists, contact technical support.", "There has been an error validating the information." & vbCrLf & ex.Message)
            bCancel = True
        End Try

        If bCancel = True Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Clears the check control before the base reset. Every exception is swallowed, so a reset
    ''' never throws to the caller.
    ''' </summary>
    Protected Overrides Sub ResetForm()
        Try
            UcCheck1.ResetForm()
            MyBase.ResetForm()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False when validation fails, when the check was not written, or on errors outside
    ''' the inner handler. Returns True once the check is written, even if printing failed
    ''' afterward. It also returns True after a cancelled savings transfer, in which case nothing is
    ''' written or printed but the form is still reset.
    ''' </summary>
    Protected Overrides Function SaveForm() As Boolean
        Try

            If ValidForm() = False Then Return False

            ' Set once the check is written, so a later printing error does not report it unsaved.
            Dim bWritten As Boolean = False
            Try
                Dim o As Long
                Dim trnComment As String = UcCheck1.Comment
                Dim ContactID As String = ""
                Dim AddressOverride As Boolean = False

                ' The contact ID comes from the vendor ID box when a contact is selected or the
                ' box has text; otherwise zero is used.
                If UcCheck1.cmbContacts.SelectedItem IsNot Nothing OrElse UcCheck1.txtVendorID.Text.Trim.Length > 0 Then
                    ContactID = UcCheck1.txtVendorID.Text
                Else
                    ContactID = 0
                End If


                ' The address override is on when either the address-entry option or the
                ' agency-select option is on.
                If GlobalSettings.UserOptions.CheckAddressEntry = True OrElse GlobalSettings.UserOptions.CheckAgencySelect = True Then AddressOverride = True

                ' All cash drawers are loaded now so that, after saving, the code can tell whether
                ' this entity is some drawer's banking fee fund.
                Dim cdl As New libLockdown.CashDrawerList
                cdl.DBFind(libLockdown.CashDrawerList.DBFindEnum.All, 0)

                Dim SavingsTransferCancel As Boolean = False
                ' The transfer path needs all three conditions: the entity is a resident, the
                ' current cash drawer is not the savings drawer, and the selected bank account is
                ' the savings drawer's account. If any one fails, the check is written directly
                ' below.
                If PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso GlobalSettings.CashDrawer.CashDrawerID <> GlobalSettings.SavingsCashDrawer.CashDrawerID AndAlso _BankAccount.BankAccountID = GlobalSettings.SavingsCashDrawer.BankAccountID Then
                    Dim q As New frmSavingsCheckTransfer()
                    q.Resident = PrimaryEntity
                    q.BankAccount = _BankAccount
                    q.CheckAmount = UcCheck1.Amount
                    q.TopMost = TopMost
                    q.ShowDialog()
                    If q.DialogResult = DialogResult.OK Then

                        Dim VoluntaryAmount As Integer = q.nmVoluntaryAmt.Value
                        Dim MandatoryAmount As Integer = q.nmMandatoryAmt.Value

                        'Do balance transfers
                        Dim decTransID(1) As Long
                        Try
                            ' Both transfers, the check and the parent links are written in one
                            ' joined database transaction. Any failure rolls everything back and
                            ' rethrows; bWritten then stays False, so the outer handler returns
                            ' False. Slot 0 of decTransID holds the mandatory transfer and slot 1
                            ' the voluntary one, and a slot stays 0 when its amount is 0.
                            GlobalSettings.Database.JoinTransaction()
                            Dim dtNow As Date = Date.Now
                            If MandatoryAmount > 0 Then decTransID(0) = PrimaryEntity.TransferFromSavings(GlobalSettings.Database, Nothing, MandatoryAmount, "Savings Transfer for check " & UcCheck1.CheckNumber, dtNow, dtNow, "", 0, 0, _BankAccount.BankAccountID, ResidentBalanceType.ResidentBalanceTypeEnum.Savings)
                            If VoluntaryAmount > 0 Then decTransID(1) = PrimaryEntity.TransferFromSavings(GlobalSettings.Database, Nothing, VoluntaryAmount, "Savings Transfer for check " & UcCheck1.CheckNumber, dtNow, dtNow, "", 0, 0, _BankAccount.BankAccountID, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary)

                            ' On this path debt is ignored when the user ticks ignore-debt or when
                            ' that checkbox is hidden. The direct call below uses only IgnoreDebt.
                            ' Both transfers and the check share one timestamp.
                            o = PrimaryEntity.CheckDisbursement(GlobalSettings.Database, Nothing, UcCheck1.PayTo, UcCheck1.CheckNumber, UcCheck1.Amount, trnComment, True, (UcCheck1.IgnoreDebt Or (UcCheck1.chkIgnoreDebt.Visible = False)), dtNow, dtNow, "", 0, 0, _BankAccount.BankAccountID, False, AddressOverride, UcCheck1.Address1 & " " & UcCheck1.Address2, UcCheck1.City, UcCheck1.State, UcCheck1.ZipCode, ContactID, UcCheck1.txtSSN.Text, UcCheck1.txtStateID.Text, UcCheck1.cmbContacts.Text, UcCheck1.DamagedCheckMode)

                            Dim tList As New TransactionList
                            Dim tCount As Integer = decTransID.Length - 1
                            For i As Integer = 0 To tCount
                                If decTransID(i) > 0 Then
                                    ' Each transfer that was written is reloaded by its ID, and
                                    ' the new check's ID o is stored as its parent transaction.
                                    tList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, decTransID(i))
                                    tList.Item(0).ParentTransactionID = o
                                    tList.Item(0).DBUpdate(Nothing)
                                End If
                            Next
                            GlobalSettings.Database.CommitTransaction()
                            bWritten = True
                        Catch ex As Exception
                            GlobalSettings.Database.RollbackTransaction()
                            Throw
                        End Try
                    Else
                        SavingsTransferCancel = True
                    End If
                Else
                    o = PrimaryEntity.CheckDisbursement(GlobalSettings.Database, Nothing, UcCheck1.PayTo, UcCheck1.CheckNumber, UcCheck1.Amount, trnComment, True, UcCheck1.IgnoreDebt, Date.Now, Date.Now, "", 0, 0, _BankAccount.BankAccountID, False, AddressOverride, UcCheck1.Address1 & " " & UcCheck1.Address2, UcCheck1.City, UcCheck1.State, UcCheck1.ZipCode, ContactID, UcCheck1.txtSSN.Text, UcCheck1.txtStateID.Text, UcCheck1.cmbContacts.Text, UcCheck1.DamagedCheckMode)
                    bWritten = True
                End If
                If SavingsTransferCancel = False Then
                    ' Nothing prints after a cancelled transfer. The check prints only when
                    ' requested. One receipt always prints, following the
                    ' window-receipt-with-checks option, and a second window receipt prints when
                    ' the control's option is ticked.
                    If UcCheck1.PrintCheck = True Then PrintCheck(ViewPrintEnum.Print, o, GlobalSettings.UserOptions.PrintDuplicateCheck, UcCheck1.chkPrintAddress.Checked, UcCheck1.chkPrintAccountInfo.Checked)
                    PrintReceipt(ViewPrintEnum.Print, o, GlobalSettings.UserOptions.PrintWindowReceiptWithChecks, False)
                    If UcCheck1.WindowReceipt = True Then
                        PrintReceipt(ViewPrintEnum.Print, o, True, False)
                    End If
                    Dim i As Integer
                    ' The ATM disbursement report prints once if any cash drawer uses this entity
                    ' as its banking fee fund; Exit For stops at the first match.
                    For i = 0 To cdl.Count - 1
                        If cdl.Item(i).BankingFeeFundID = PrimaryEntity.EntityID Then
                            RunATMDisbursementReport(ViewPrintEnum.Print, PrimaryEntity, o)
                            Exit For
                        End If
                    Next

                    'Reset Print Check Default
                    If UcCheck1.DamagedCheckMode = False Then
                        ' Saves the user's print-check choice as the new default, except in
                        ' damaged-check mode.
                        If UcCheck1.PrintCheck <> GlobalSettings.UserOptions.CheckPrintDefault Then
                            GlobalSettings.UserOptions.CheckPrintDefault = UcCheck1.PrintCheck
                        End If
                    End If

                End If
            Catch errors As Exception
                Dim ex As Exception = errors

                ' The innermost exception decides the message, so a booking-ID error wrapped in
                ' other exceptions still gets its own text.
                If TypeOf (ex.GetBaseException) Is ZeroBookingIDException Then
                    MsgBoxLog("Error Saving Transaction", ErrorMsgType.ErrorMsg, "The resident mentioned below has an invalid BookingID." & vbCrLf & vbCrLf & "You, or a Lockdown Administrator, need to correct the BookingID in either your LANDAVEL or on the resident's account page.", ex.Message)
                Else
                    MsgBoxLog("Error Saving Transaction", ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
                End If
                ' If the check is already written, the error is only reported, and the method goes
                ' on to reset and return True.
                If Not bWritten Then Return False
            End Try

            ' Runs after a successful save (also one whose printing failed) and a cancelled
            ' transfer alike.
            ResetForm()
        Catch
            ' Errors outside the inner handler also return False.
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Replaces the recent-transaction list in the status panel with the similar checks found by
    ''' the control. Errors are ignored.
    ''' </summary>
    Private Sub UcCheck1_DisplaySimilarChecks() Handles UcCheck1.DisplaySimilarChecks
        Try
            UcInmateStatus1.DisplayTransaction = UcCheck1.SimilarChecks
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the check-writing help page through the system's default handler, then closes this
    ''' form.
    ''' </summary>
    Protected Overrides Function ShowHelp() As Boolean
        Dim helpSite As New Process
        helpSite.StartInfo.FileName = "http://www.helpsite.example/help/CheckWriting.html"

        helpSite.Start()

        Close()

    End Function

    ''' <summary>
    ''' Opens the main form's fix screen for check transactions.
    ''' </summary>
    Protected Overrides Function ShowFix() As Boolean
        Dim TF As New TFGlobals()
        TF.MainForm.ShowFixScreen(libLockdown.Transaction.TransactionType.Check)
    End Function

    ''' <summary>
    ''' The print-check option is on when either the remembered default or the print-by-default
    ''' option is on. In damaged-check mode the payee is fixed and the comment is blank.
    ''' </summary>
    Private Sub frmInmateCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initalize Print Check Option
        UcInmateFindDropdown1.ShowAccountForfeitureSiteFunds = False
        If UcCheck1.DamagedCheckMode = False Then
            UcCheck1.PrintCheck = GlobalSettings.UserOptions.CheckPrintDefault Or GlobalSettings.UserOptions.PrintCheckByDefault
            'Initalize Comments
            UcCheck1.Comment = GlobalSettings.UserOptions.TransCheckComment
        Else
            UcCheck1.PayTo = "LOST OR DAMAGED CHECK"
            UcCheck1.Comment = ""
        End If


        If UcInmateFindDropdown1.Enabled Then
            ' Site funds appear in the finder only for users allowed fund checks, and bond site
            ' funds also need the self-bond agency option.
            If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FundChecks) Then
                UcInmateFindDropdown1.ShowSiteFunds = True
                If GlobalSettings.UserOptions.EnableSelfBondAgencyOptions Then
                    UcInmateFindDropdown1.ShowBondSiteFunds = True
                End If
            Else
                UcInmateFindDropdown1.ShowSiteFunds = False
            End If
        End If

        ' The bank account and the window-receipt option are both set on the control before Start
        ' is called.
        UcCheck1.BankAccount = _BankAccount

        'Set WindowReceipt when present
        If GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt = True Then UcCheck1.ShowWindowReceiptOption = True

        UcCheck1.Start()

        If PrimaryEntity IsNot Nothing Then
            ' When a resident is already loaded, ticked print options are made visible. Account
            ' info stays hidden in damaged-check mode.
            If UcCheck1.chkPrintAccountInfo.Checked = True And UcCheck1.DamagedCheckMode = False Then UcCheck1.chkPrintAccountInfo.Visible = True
            If UcCheck1.chkPrintAddress.Checked = True Then UcCheck1.chkPrintAddress.Visible = True
        End If
    End Sub

    Public Property PrintCheckDefault() As Boolean
        Get
            Return UcCheck1.PrintCheck
        End Get
        Set(ByVal Value As Boolean)
            UcCheck1.PrintCheck = Value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return UcCheck1.Comment
        End Get
        Set(ByVal Value As String)
            UcCheck1.Comment = Value
        End Set
    End Property

    Public Property PayTo() As String
        Get
            Return UcCheck1.PayTo
        End Get
        Set(ByVal Value As String)
            UcCheck1.PayTo = Value
        End Set
    End Property

    Public Property ReleaseMode() As Boolean
        Get
            Return UcCheck1.ReleaseMode
        End Get
        Set(ByVal Value As Boolean)
            UcCheck1.ReleaseMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this puts the control into damaged-check mode and hides the batch-entry label and
    ''' the print-check option.
    ''' </summary>
    Public Property DamagedCheckMode() As Boolean
        Get
            Return UcCheck1.DamagedCheckMode
        End Get
        Set(ByVal Value As Boolean)
            UcCheck1.DamagedCheckMode = True
            lblBatchEntry.Visible = False
            UcCheck1.PrintCheckVisable = False
        End Set
    End Property

    Public Property WriteAmount() As Long
        Get
            Return UcCheck1.Amount
        End Get
        Set(ByVal Value As Long)
            UcCheck1.Amount = Value
        End Set
    End Property

    ''' <summary>
    ''' Focus goes to the resident finder when it is enabled, otherwise to the check control.
    ''' </summary>
    Protected Overrides Function StartFocus() As Boolean
        If UcInmateFindDropdown1.Enabled Then
            UcInmateFindDropdown1.Focus()
        Else
            UcCheck1.Focus()
        End If
    End Function


    ''' <summary>
    ''' When a resident is loaded, it is reloaded as committed so the default amount is recomputed
    ''' for the new account. The control then gets the account and a check number for it. With no
    ''' resident, nothing happens.
    ''' </summary>
    Private Sub frmInmateCheck_BankAccountSelectionChanged() Handles MyBase.BankAccountSelectionChanged
        If PrimaryEntity IsNot Nothing Then
            AfterNewInmate(True)
            UcCheck1.BankAccount = _BankAccount
            UcCheck1.AssignCheckNumber()
        End If
    End Sub
End Class
