' Shows every bank account as a checkable item and returns the ones the user checked, with the
' cash drawer account checked by default. Load fills _BankAccounts from the database and builds
' one item per account, keyed by its BankAccountID. SelectedBankAccounts maps each checked item's
' ID back to a row in that same list, so it gives useful results only after Load has run. OK
' closes with DialogResult.OK only when at least one item is checked.
Imports libLockdown

Public Class frmSelectBankAccounts

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.CurrencyDollarIcon

    End Sub


    Dim _SelectedBankAccounts As New BankAccountList
    Public ReadOnly Property SelectedBankAccounts() As BankAccountList

        Get
            ' Cleared on every read so that repeated reads rebuild the result rather than
            ' appending the same rows again.
            _SelectedBankAccounts.Clear()

            Dim _ValueList As Infragistics.Win.ValueListItem
            For Each _ValueList In listBankAccounts.CheckedItems
                ' The item's DataValue is the BankAccountID set in Load, so the lookup finds the
                ' matching account already held in _BankAccounts.
                _SelectedBankAccounts.AddRow(_BankAccounts.Find(BankAccountList.FindEnum.ByID, _ValueList.DataValue).DataRow)
            Next
            Return _SelectedBankAccounts

        End Get

    End Property

    Dim _BankAccounts As New BankAccountList
    Dim _BankAccount As BankAccount
    Public Sub frmSelectBankAccounts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim _ValueList As Infragistics.Win.ValueListItem

        ' Loads only into an empty list, so running Load again on the same form does not add
        ' duplicate items.
        If listBankAccounts.Items.Count < 1 Then
            _BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0)
            For Each _BankAccount In _BankAccounts
                _ValueList = New Infragistics.Win.ValueListItem
                _ValueList.DisplayText = _BankAccount.AccountName
                _ValueList.DataValue = _BankAccount.BankAccountID

                ' Default the CASH account
                If _BankAccount.BankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID Then
                    listBankAccounts.Items.Add(_ValueList, True)
                Else
                    listBankAccounts.Items.Add(_ValueList, False)
                End If
            Next
        End If

    End Sub

    Public Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim _result As Boolean = False

        ' Stops at the first checked index; no checked items leaves _result False and shows the
        ' message instead of closing.
        For i As Integer = 0 To listBankAccounts.Items.Count - 1
            If listBankAccounts.CheckedIndices.Contains(i) Then
                _result = True
                Exit For
            End If
        Next

        If _result = True Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("You must select at least one bank account.", "Select an Account")
        End If

    End Sub

    Private Sub chkSelectAll_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkSelectAll.CheckStateChanged

        For i As Integer = 0 To listBankAccounts.Items.Count - 1
            ' Unticking Select All unchecks every item except the cash drawer account, which stays
            ' checked either way.
            listBankAccounts.SetItemChecked(i, chkSelectAll.Checked Or listBankAccounts.Items(i).DataValue = Globals.GlobalSettings.CashDrawer.BankAccountID)
        Next

    End Sub

End Class
