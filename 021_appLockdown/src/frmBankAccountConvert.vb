''' <summary>
''' Lets the user pick an existing bank account and create a new one from it with a new name, number
''' and routing, copying the old account's interest fund, donation fund, distribution method and ACH
''' flag. Loading fills a combo with all accounts, and the current combo selection is tracked as the
''' old account, whose name prefills the name box. Saving validates the fields, stores the new
''' account with DBNew, exposes it through CreatedBankAccount and closes the form. If the form is
''' closed without saving, CreatedBankAccount stays Nothing.
''' </summary>
Public Class frmBankAccountConvert

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
    End Sub

    Private _BankAccounts As New libLockdown.BankAccountList
    Private _BankAccount As libLockdown.BankAccount
    Private _CreatedBankAccount As libLockdown.BankAccount
    Private _OldBankAccount As libLockdown.BankAccount

    Public ReadOnly Property CreatedBankAccount() As libLockdown.BankAccount
        Get
            Return _CreatedBankAccount
        End Get
    End Property

    Public ReadOnly Property OldBankAccount() As libLockdown.BankAccount
        Get
            Return _OldBankAccount
        End Get
    End Property

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If FieldsValid() = False Then Return

        Dim ba As New libLockdown.BankAccount
        ba.AccountName = txtAccountName.Text.Trim
        ' Spaces are removed before conversion, so "1234 5678" becomes 12345678; FieldsValid has
        ' already checked that this fits in a Long, so CLng does not throw here.
        ba.AccountNumber = CLng(txtAccountNumber.Text.Replace(" ", ""))
        ba.Routing = txtRouting.Text.Trim
        ' FieldsValid has already rejected a Nothing _OldBankAccount, so these reads are safe from
        ' a null reference.
        ba.InterestFundID = _OldBankAccount.InterestFundID
        ba.InterestDonationFundID = _OldBankAccount.InterestDonationFundID
        ba.InterestDistributionMethod = _OldBankAccount.InterestDistributionMethod
        ba.ACHOnly = _OldBankAccount.ACHOnly

        ba.DBNew(Nothing)
        ' This is set only after DBNew returns, so if the save throws, callers still see Nothing.
        _CreatedBankAccount = ba
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Function FieldsValid() As Boolean
        ' Checks run in order and only the first failure is shown; the function returns True when
        ' none fail.
        FieldsValid = True

        If txtAccountName.Text.Trim.Length < 1 Then
            FieldsValid = False
            MsgBox("Account Name is required to create a new bank account.")
        ElseIf txtAccountNumber.Text.Trim.Length < 1 Then
            FieldsValid = False
            MsgBox("Account Number is required to create a new bank account.")
        ElseIf txtRouting.Text.Trim.Length < 1 Then
            FieldsValid = False
            MsgBox("Routing Number is required to create a new bank account.")
        ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(txtAccountNumber.Text, "^[0-9 ]+$") OrElse Not Long.TryParse(txtAccountNumber.Text.Replace(" ", ""), New Long) Then
            FieldsValid = False
            MsgBox("The bank account number must be numeric.")
        ElseIf _OldBankAccount Is Nothing Then
            FieldsValid = False
            MsgBox("A bank account must be selected to create a new bank account.")
        End If

    End Function

    Private Sub frmBankAccountConvert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Start()
    End Sub

    Public Sub Start()
        _BankAccounts.DBFind(libLockdown.BankAccountList.DBFindEnum.All, "0", True)
        Me.DisplayBankAccounts()
    End Sub

    Private Sub DisplayBankAccounts()
        cmbBankAccounts.Items.Clear()

        ' The sort argument orders the accounts by name, so the combo lists them alphabetically.
        _BankAccounts.ActivateFilter("", "BankAccountName ASC", System.Data.DataViewRowState.CurrentRows)
        Dim cmbItem As Infragistics.Win.ValueListItem
        Dim account As libLockdown.BankAccount
        Dim RowCtr As Long

        For Each account In _BankAccounts
            cmbItem = New Infragistics.Win.ValueListItem
            cmbItem.DisplayText = account.AccountName
            cmbItem.DataValue = account
            cmbBankAccounts.Items.Add(cmbItem)
            RowCtr += 1
        Next

        ' When there are no accounts, nothing is selected and _OldBankAccount stays Nothing, so a
        ' later save is refused.
        If RowCtr > 0 Then
            cmbBankAccounts.SelectedIndex = 0
            _OldBankAccount = cmbBankAccounts.SelectedItem.DataValue
            txtAccountName.Text = _OldBankAccount.AccountName
        End If

    End Sub

    Private Sub cmbBankAccounts_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBankAccounts.SelectionChanged
        ' A cleared selection gives an index of -1 and has no item to read. Picking another
        ' account replaces any name already typed.
        If cmbBankAccounts.SelectedIndex < 0 Then Exit Sub
        _OldBankAccount = cmbBankAccounts.SelectedItem.DataValue
        txtAccountName.Text = _OldBankAccount.AccountName

    End Sub

End Class
