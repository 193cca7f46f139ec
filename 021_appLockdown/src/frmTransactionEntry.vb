' Holds the parts that all transaction dialogs share and leaves the work to derived forms through
' overridable hooks. Picking an account in the finder flows through SetPrimaryEntity, which calls
' BeforeNewInmate, stores the entity, updates the status control and then calls AfterNewInmate.
' Save calls SaveForm, then either closes (single entry) or puts focus back for the next entry.
' Load fills the bank account list, preselecting the cash drawer's account, and the chosen account
' is kept in _BankAccount for derived forms. _bIgnoreSelectEvent stops the finder's own events
' from entering SetPrimaryEntity again while code moves the finder.
Imports libLockdown
Imports Infragistics.Win

''' <summary>
''' Base of the money dialogs (receive, bill, check, release, merchandise sale, pre-booking
''' disburse): the account finder, the bank account, the resident's status and the Save, Fix,
''' Help and Close buttons. A form built on it overrides ValidForm, SaveForm and ResetForm.
''' </summary>
Public Class frmTransactionEntry

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon

    End Sub

#Region " Properties "

    Private _PrimaryEntity As FinancialEntity
    ''' <summary>
    ''' Protected so derived forms can read the chosen account; only cmbBankAccount_SelectionChanged
    ''' sets it, and it stays Nothing until some account is selected.
    ''' </summary>
    Protected _BankAccount As BankAccount
    Private _bSingleEntry As Boolean = False
    ''' <summary>
    ''' True while SetPrimaryEntity moves the finder itself, so the AccountSelected handler ignores
    ''' the events this raises.
    ''' </summary>
    Private _bIgnoreSelectEvent As Boolean = False
    Private _HideFixButton As Boolean = False
    Private _ShowGiftCardNumberEntry As Boolean = False
    ''' <summary>
    ''' Set on the first successful save and never cleared.
    ''' </summary>
    Private _SaveClicked As Boolean = False

    ''' <summary>
    ''' Raised once per account in name order, with its index in the combo, so derived forms can act
    ''' on each loaded account.
    ''' </summary>
    Public Event BankAccountLoaded(ByVal Bankacount As BankAccount, ByVal Index As Integer)
    Public Event BankAccountSelectionChanged()
    Public Event lblBatchEntryClick()

    ''' <summary>The account the transaction is entered on.</summary>
    Public ReadOnly Property PrimaryEntity() As FinancialEntity
        Get
            Return _PrimaryEntity
        End Get
    End Property

    ''' <summary>With SingleEntry the form closes after one save and the account can't be changed.</summary>
    Public Property SingleEntry() As Boolean
        Get
            Return _bSingleEntry
        End Get
        Set(ByVal Value As Boolean)
            _bSingleEntry = Value
            ' The batch entry link shows only in single entry, as the way to switch to batch
            ' entry.
            lblBatchEntry.Visible = Value
        End Set
    End Property

    Public Property HideFixButton() As Boolean
        Get
            Return _HideFixButton
        End Get
        Set(ByVal Value As Boolean)
            _HideFixButton = Value
            cmdFix.Visible = Not Value
        End Set
    End Property

    ''' <summary>After a bill is saved, asks for the gift card number of the new transaction.</summary>
    Public Property ShowGiftCardNumberEntry() As Boolean
        Get
            Return _ShowGiftCardNumberEntry
        End Get
        Set(ByVal Value As Boolean)
            _ShowGiftCardNumberEntry = Value
        End Set
    End Property

    ''' <summary>True once a save has gone through on this form.</summary>
    Public ReadOnly Property SaveClicked() As Boolean
        Get
            Return _SaveClicked
        End Get
    End Property

#End Region

#Region " Account "

    ''' <summary>
    ''' Returns False only when selecting throws, after the error has been shown and logged;
    ''' otherwise True, including when the same entity is skipped.
    ''' </summary>
    Public Function SetPrimaryEntity(ByRef Value As FinancialEntity, ByVal Committed As Boolean) As Boolean
        ' The same entity is skipped when this call is uncommitted or the last one was committed,
        ' so only the first commit of an entity redoes the work.
        Static bLastCommitted As Boolean = False
        Try
            If _PrimaryEntity IsNot Nothing AndAlso Value IsNot Nothing Then
                If Value.EntityID = _PrimaryEntity.EntityID Then
                    If Not Committed Or bLastCommitted Then
                        bLastCommitted = Committed
                        Return True
                    End If
                End If
            End If

            ' Recorded before the work, so the next call for the same entity sees this call's
            ' state.
            bLastCommitted = Committed

            ' The hook runs before _PrimaryEntity changes, so a derived form can still see the old
            ' account.
            BeforeNewInmate(Value, Committed)
            _PrimaryEntity = Value
            UcInmateStatus1.Inmate = _PrimaryEntity

            If Committed AndAlso _PrimaryEntity IsNot Nothing Then
                ' Moving the finder below raises AccountSelected; this flag makes the handler
                ' ignore it.
                _bIgnoreSelectEvent = True

                If _PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund Then
                    Dim bNeedSearch As Boolean = True

                    ' The site fund search is skipped when the finder already shows this fund, so
                    ' the finder is not reset.
                    If UcInmateFindDropdown1.SelectedIndex >= 0 Then
                        If DirectCast(UcInmateFindDropdown1.SelectedItem.DataValue, libLockdown.FinancialEntity).EntityID = _PrimaryEntity.EntityID Then
                            bNeedSearch = False
                        End If
                    End If

                    If bNeedSearch Then
                        UcInmateFindDropdown1.ShowSiteFunds = True
                        UcInmateFindDropdown1.ResetDropdown()
                        UcInmateFindDropdown1.FindSiteFund(_PrimaryEntity.EntityID)
                    End If
                ElseIf _PrimaryEntity.EntityID > 0 Then
                    ' Residents are looked up by their ID string; an entity with an EntityID of
                    ' zero or less skips the lookup.
                    UcInmateFindDropdown1.FindResident(_PrimaryEntity.ResidentIDString, False, True)
                End If

                ' The finder is locked only in single entry with a stored account: in single entry
                ' with EntityID 0 it stays enabled.
                UcInmateFindDropdown1.Enabled = Not (_bSingleEntry And _PrimaryEntity.EntityID > 0)

                _bIgnoreSelectEvent = False
            End If

            AfterNewInmate(Committed)
            Return True

        Catch ex As Exception
            ' Cleared here too, so a failure part way through does not leave the finder's events
            ' ignored.
            _bIgnoreSelectEvent = False
            modGeneral.MsgBoxLog("Selection Error", ErrorMsgType.ErrorMsg, "Try selecting a different account and then the desired account again.", "There has been an error selecting this account." & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    Private Sub UcInmateFindDropdown1_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcInmateFindDropdown1.AccountSelected
        If _bIgnoreSelectEvent Then Exit Sub
        SetPrimaryEntity(Entity, Committed)
    End Sub

    Protected Overridable Sub BeforeNewInmate(ByVal Inmate As libLockdown.FinancialEntity, ByVal Committed As Boolean)
    End Sub

    Protected Overridable Sub AfterNewInmate(ByVal Committed As Boolean)
    End Sub

#End Region

#Region " Overridables "

    Protected Overridable Function ValidForm() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The base returns True, so a form that does not override it treats every save as a success.
    ''' </summary>
    Protected Overridable Function SaveForm() As Boolean
        Return True
    End Function

    ''' <summary>Clears the form for the next entry; in batch entry the account is cleared too.</summary>
    Protected Overridable Sub ResetForm()
        Try
            ' Single entry keeps the account and only refreshes its status; batch entry clears the
            ' account for the next one.
            If _bSingleEntry Then
                UcInmateStatus1.UpdateDisplay()
            Else
                _PrimaryEntity = Nothing
                UcInmateStatus1.Inmate = Nothing
                UcInmateStatus1.DisplayTransaction = Nothing
                UcInmateFindDropdown1.Enabled = True
                UcInmateFindDropdown1.ResetDropdown()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Protected Overridable Function ShowHelp() As Boolean
        Return False
    End Function

    Protected Overridable Function ShowFix() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Focus goes to the finder only when it is enabled, so with a locked finder nothing is focused
    ''' here.
    ''' </summary>
    Protected Overridable Function StartFocus() As Boolean
        If UcInmateFindDropdown1.Enabled Then UcInmateFindDropdown1.Focus()
        Return True
    End Function

    ''' <summary>Closes the dialog; Saved tells the caller whether a transaction was written.</summary>
    Protected Sub BeforeClose(ByVal Saved As Boolean)
        If Saved Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Close()
    End Sub

#End Region

#Region " Bank account "

    Private Sub LoadBankAccounts()
        Dim lvi As ValueListItem
        Dim lstAccounts As New BankAccountList
        lstAccounts.DBFind(BankAccountList.DBFindEnum.All, "0")

        cmbBankAccount.Items.Clear()
        ' Sorted by name, so the combo order and the BankAccountLoaded indexes follow account
        ' names.
        lstAccounts.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)

        Dim nIndex As Integer = 0
        For Each Acct As BankAccount In lstAccounts
            lvi = New ValueListItem With {
                .DisplayText = Acct.AccountName,
                .DataValue = Acct
            }
            cmbBankAccount.Items.Add(lvi)
            ' The cash drawer's account is preselected; if none matches, _BankAccount stays unset
            ' until the user picks one.
            If GlobalSettings.CashDrawer.BankAccountID = Acct.BankAccountID Then
                ' Selecting raises cmbBankAccount_SelectionChanged, which sets _BankAccount.
                cmbBankAccount.SelectedIndex = nIndex
                lblBankAccount.Text = Acct.AccountName
            End If
            RaiseEvent BankAccountLoaded(Acct, nIndex)
            nIndex += 1
        Next

        ' The label shows only when there is a choice of accounts; the combo shows when it is clicked.
        lblBankAccount.Visible = lstAccounts.Count > 1
        ' The combo stays hidden until the label is clicked.
        cmbBankAccount.Visible = False
    End Sub

    Private Sub cmbBankAccount_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBankAccount.SelectionChanged
        ' A cleared selection keeps the previous _BankAccount.
        If cmbBankAccount.SelectedItem Is Nothing Then Exit Sub
        _BankAccount = CType(cmbBankAccount.SelectedItem.DataValue, BankAccount)
        lblBankAccount.Text = _BankAccount.AccountName
        RaiseEvent BankAccountSelectionChanged()
    End Sub

    Protected Sub HideBankAccountDisplay()
        lblBankAccount.Visible = False
        cmbBankAccount.Visible = False
    End Sub

    Private Sub lblBankAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBankAccount.Click
        lblBankAccount.Visible = False
        cmbBankAccount.Visible = True
    End Sub

#End Region

#Region " Events "

    Private Sub frmTransactionEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        Try
            ' A failure here is logged and the form still opens, possibly with no bank account
            ' chosen.
            LoadBankAccounts()
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error, ex)
        End Try
    End Sub

    Private Sub frmTransactionEntry_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs on Shown rather than Load, because focus can only move once the form is visible.
        StartFocus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Disabled during the save so a double click cannot save twice.
        cmdSave.Enabled = False
        Try
            If SaveForm() Then
                _SaveClicked = True
                ' In single entry a successful save closes the dialog with OK.
                If _bSingleEntry Then
                    BeforeClose(True)
                    Exit Sub
                End If
                StartFocus()
            End If
        Finally
            ' BeforeClose may already have disposed the form, so the button is touched only while
            ' it still exists.
            If Not Me.IsDisposed Then cmdSave.Enabled = True
        End Try
    End Sub

    Private Sub cmdFix_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFix.Click
        ShowFix()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ShowHelp()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        BeforeClose(False)
    End Sub

    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click
        UcInmateFindDropdown1.ActivateSearchOptionMenu()
    End Sub

    ''' <summary>Batch entry: the account can be changed and the form stays open after a save.</summary>
    Private Sub lblBatchEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBatchEntry.Click
        ' Going through the property also hides this link.
        SingleEntry = False
        UcInmateFindDropdown1.Enabled = True
        RaiseEvent lblBatchEntryClick()
        UcInmateFindDropdown1.Focus()
    End Sub

#End Region

End Class
