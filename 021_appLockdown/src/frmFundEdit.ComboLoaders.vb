' Fills the fund editor's drop-down lists from the library's lists and from the loaded fund's
' stored IDs, and keeps the tax and write-off controls enabled only when their governing checkbox
' allows. Each loader clears its combo, adds a fixed first entry at index 0 (such as "No Group",
' "All" or "Default"), then appends the real entries. A running counter tracks the index of each
' entry so that the entry matching the fund's current value can be selected. The loaders read
' _Fund, _Users and _DisplayFundList, so those fields must already be populated when they run.
Partial Public Class frmFundEdit
    Inherits System.Windows.Forms.Form

    Private Sub ChkCollectTax_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCollectTax.CheckStateChanged
        ' Changing the check only toggles the tax rate and tax-in-price controls; the collection
        ' fund combo is switched only by the EnabledChanged handler below.
        If Me.ChkCollectTax.Checked Then
            Me.chkTaxInPrice.Enabled = True
            Me.txtTaxRate.Enabled = True
            Me.lblTaxRate.Enabled = True
        Else
            Me.chkTaxInPrice.Enabled = False
            Me.txtTaxRate.Enabled = False
            Me.lblTaxRate.Enabled = False
        End If
    End Sub

    Private Sub ChkCollectTax_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCollectTax.EnabledChanged
        ' The tax controls stay usable only if the checkbox is both enabled and checked, so
        ' disabling a checked box also disables its dependents.
        If Me.ChkCollectTax.Enabled And Me.ChkCollectTax.Checked Then
            Me.txtTaxRate.Enabled = True
            Me.lblTaxRate.Enabled = True
            Me.chkTaxInPrice.Enabled = True
            Me.cmbTaxCollectionFund.Enabled = True
        Else
            Me.txtTaxRate.Enabled = False
            Me.lblTaxRate.Enabled = False
            Me.chkTaxInPrice.Enabled = False
            Me.cmbTaxCollectionFund.Enabled = False
        End If
    End Sub

    Private Sub LoadFundGroupsCombo()
        Dim tmpList As New libLockdown.FundGroupsList
        ' Starts at 1 because "No Group" occupies index 0 of the list.
        Dim tmpSelectedIndex As Integer = 1
        ' Stays 0, selecting "No Group", when the fund has no group or its group is not in the
        ' list.
        Dim tmpSelectedGroupIndex As Integer = 0

        tmpList.DBFind(libLockdown.FundGroupsList.DBFindEnum.AllActive_OrderedByName, "")

        Dim inactiveGroups As New List(Of libLockdown.FundGroup)
        Me.ddlFundGroup.Items.Clear()
        Me.ddlFundGroup.Items.Add(New Infragistics.Win.ValueListItem(0, "No Group"))
        For Each curFundGroup As libLockdown.FundGroup In tmpList
            ' Active groups are listed first and inactive ones are held back, so the index count
            ' must continue across both loops for the selection to line up.
            If curFundGroup.IsActive = True Then
                Me.ddlFundGroup.Items.Add(New Infragistics.Win.ValueListItem(curFundGroup.FundGroupID, curFundGroup.Name))
                If Me._Fund.FundGroupID > 0 Then
                    If Me._Fund.FundGroupID = curFundGroup.FundGroupID Then
                        tmpSelectedGroupIndex = tmpSelectedIndex
                    End If
                End If
                tmpSelectedIndex = tmpSelectedIndex + 1
            Else
                inactiveGroups.Add(curFundGroup)
            End If
        Next
        ' Inactive groups go after all active ones, with a prefix; with "No Group", active A and
        ' B, and inactive C, a fund in group C gets index 3.
        For Each inactiveGroup As libLockdown.FundGroup In inactiveGroups
            Me.ddlFundGroup.Items.Add(New Infragistics.Win.ValueListItem(inactiveGroup.FundGroupID, "(Inactive) " & inactiveGroup.Name))
            If Me._Fund.FundGroupID > 0 Then
                If Me._Fund.FundGroupID = inactiveGroup.FundGroupID Then
                    tmpSelectedGroupIndex = tmpSelectedIndex
                End If
            End If
            tmpSelectedIndex = tmpSelectedIndex + 1
        Next

        Me.ddlFundGroup.SelectedIndex = tmpSelectedGroupIndex
    End Sub

    Private Sub LoadUserCombo()
        Dim curListItem As Infragistics.Win.ValueListItem
        Dim tmpUser As libLockdown.User

        'Load Users
        Me.cmbUsers.Items.Clear()
        curListItem = New Infragistics.Win.ValueListItem
        curListItem.DisplayText = "All"
        curListItem.DataValue = 0
        Me.cmbUsers.Items.Add(curListItem)
        Me.cmbUsers.SelectedIndex = 0
        Dim tmpIndex As Integer = 1
        ' Users are listed in the order of _Users; tmpIndex follows each item's position, starting
        ' at 1 after "All".
        For Each tmpUser In Me._Users
            curListItem = New Infragistics.Win.ValueListItem
            curListItem.DisplayText = tmpUser.UserName
            curListItem.DataValue = tmpUser.UserID
            Me.cmbUsers.Items.Add(curListItem)
            ' If no user ID equals the fund's AllowedUserId, "All" stays selected; if several
            ' match, the last one wins.
            Select Case tmpUser.UserID
                Case Me._Fund.AllowedUserId
                    Me.cmbUsers.SelectedIndex = tmpIndex
            End Select
            tmpIndex = tmpIndex + 1
        Next

        ' Users without the UserUpdate permission can see the chosen user but cannot change it.
        If Not libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.UserUpdate) Then
            Me.UltraLabel12.Enabled = False
            Me.cmbUsers.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Offers receipt copy counts from -1 ("Default") to 5, so each entry sits at index DataValue +
    ''' 1.
    ''' </summary>
    Private Sub LoadBillingReceiptCombo()

        Dim curListItem As Infragistics.Win.ValueListItem
        Me.cmbBillingReceipts.Items.Clear()
        curListItem = New Infragistics.Win.ValueListItem
        curListItem.DisplayText = "Default"
        curListItem.DataValue = -1
        Me.cmbBillingReceipts.Items.Add(curListItem)
        ' The stored copy count for this fund's EntityID is compared against each entry as it is
        ' added; a value outside -1 to 5 selects nothing here.
        If libLockdown.Globals.GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies(Me._Fund.EntityID) = curListItem.DataValue Then
            Me.cmbBillingReceipts.SelectedIndex = 0
        End If

        curListItem = New Infragistics.Win.ValueListItem
        curListItem.DisplayText = "0"
        curListItem.DataValue = 0
        Me.cmbBillingReceipts.Items.Add(curListItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies(Me._Fund.EntityID) = curListItem.DataValue Then
            Me.cmbBillingReceipts.SelectedIndex = 1
        End If

        curListItem = New Infragistics.Win.ValueListItem
        curListItem.DisplayText = "1"
        curListItem.DataValue = 1
        Me.cmbBillingReceipts.Items.Add(curListItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies(Me._Fund.EntityID) = curListItem.DataValue Then
            Me.cmbBillingReceipts.SelectedIndex = 2
        End If

        curListItem = New Infragistics.Win.ValueListItem
        curListItem.DisplayText = "2"
        curListItem.DataValue = 2
        Me.cmbBillingReceipts.Items.Add(curListItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies(Me._Fund.EntityID) = curListItem.DataValue Then
            Me.cmbBillingReceipts.SelectedIndex = 3
        End If

        curListItem = New Infragistics.Win.ValueListItem
        curListItem.DisplayText = "3"
        curListItem.DataValue = 3
        Me.cmbBillingReceipts.Items.Add(curListItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies(Me._Fund.EntityID) = curListItem.DataValue Then
            Me.cmbBillingReceipts.SelectedIndex = 4
        End If

        curListItem = New Infragistics.Win.ValueListItem
        curListItem.DisplayText = "4"
        curListItem.DataValue = 4
        Me.cmbBillingReceipts.Items.Add(curListItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies(Me._Fund.EntityID) = curListItem.DataValue Then
            Me.cmbBillingReceipts.SelectedIndex = 5
        End If

        curListItem = New Infragistics.Win.ValueListItem
        curListItem.DisplayText = "5"
        curListItem.DataValue = 5
        Me.cmbBillingReceipts.Items.Add(curListItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies(Me._Fund.EntityID) = curListItem.DataValue Then
            Me.cmbBillingReceipts.SelectedIndex = 6
        End If

    End Sub

    'Sales Tax Fund combos for Fund Edit form
    Public Sub LoadSalesTaxFundCombo()
        Dim curFund As libLockdown.FinancialEntity
        Dim tmpSelectedIndex As Integer

        'Clear ComboEditor
        Me.cmbTaxCollectionFund.Items.Clear()
        ' Index 0 of every tax collection combo is "Default" with value 0, which is selected when
        ' the fund's matching ID is 0.
        Me.cmbTaxCollectionFund.Items.Add(0, "Default")

        If Me._Fund.TaxCollectionFundID = 0 Then Me.cmbTaxCollectionFund.SelectedIndex = 0

        Me.cmbTax2CollectionFund.Items.Add(0, "Default")
        If Me._Fund.Tax2CollectionFundID = 0 Then Me.cmbTax2CollectionFund.SelectedIndex = 0
        Me.cmbTax3CollectionFund.Items.Add(0, "Default")
        If Me._Fund.Tax3CollectionFundID = 0 Then Me.cmbTax3CollectionFund.SelectedIndex = 0
        Me.cmbTax4CollectionFund.Items.Add(0, "Default")
        If Me._Fund.Tax4CollectionFundID = 0 Then Me.cmbTax4CollectionFund.SelectedIndex = 0

        ' Bond funds are skipped, and the counter is advanced only for funds that are added, so
        ' all four combos share the same indexes.
        For Each curFund In Me._DisplayFundList
            If Not curFund.IsBondFund Then
                ' The counter starts at 0 and is increased before each add, so the first fund
                ' lands at index 1 after "Default".
                tmpSelectedIndex = tmpSelectedIndex + 1
                Me.cmbTaxCollectionFund.Items.Add(curFund.EntityID, curFund.Name)
                If Me._Fund.TaxCollectionFundID = curFund.EntityID Then Me.cmbTaxCollectionFund.SelectedIndex = tmpSelectedIndex

                Me.cmbTax2CollectionFund.Items.Add(curFund.EntityID, curFund.Name)
                If Me._Fund.Tax2CollectionFundID = curFund.EntityID Then Me.cmbTax2CollectionFund.SelectedIndex = tmpSelectedIndex
                Me.cmbTax3CollectionFund.Items.Add(curFund.EntityID, curFund.Name)
                If Me._Fund.Tax3CollectionFundID = curFund.EntityID Then Me.cmbTax3CollectionFund.SelectedIndex = tmpSelectedIndex
                Me.cmbTax4CollectionFund.Items.Add(curFund.EntityID, curFund.Name)
                If Me._Fund.Tax4CollectionFundID = curFund.EntityID Then Me.cmbTax4CollectionFund.SelectedIndex = tmpSelectedIndex
            End If
        Next

    End Sub

    Private Sub LoadBankAccounts()
        Dim curListItem As Infragistics.Win.ValueListItem
        Dim bal As New libLockdown.BankAccountList
        ' The combo and its label are only made visible when at least one bank account is found;
        ' with none, this method leaves their visibility as it was.
        bal.DBFind(libLockdown.BankAccountList.DBFindEnum.All, "0")
        Me.cmbBankAccount.Items.Clear()

        Dim i As Long
        Dim curBA As libLockdown.BankAccount
        If bal.Count > 0 Then
            Me.lblBankAccount.Visible = True
            Me.cmbBankAccount.Visible = True

            curListItem = New Infragistics.Win.ValueListItem
            curListItem.DisplayText = "Default"
            curListItem.DataValue = 0
            Me.cmbBankAccount.Items.Add(curListItem)
            If Me._Fund.PrimaryBankAccountID = 0 Then
                Me.cmbBankAccount.SelectedIndex = 0
            End If

            ' Sorting by account name before the loop fixes the order in which items are added and
            ' counted.
            bal.ActivateFilter("", "BankAccountName ASC", System.Data.DataViewRowState.CurrentRows)

            For Each curBA In bal
                ' Starts at 1 for the first account because "Default" sits at index 0.
                i = i + 1
                curListItem = New Infragistics.Win.ValueListItem
                curListItem.DisplayText = curBA.AccountName
                curListItem.DataValue = curBA.BankAccountID
                Me.cmbBankAccount.Items.Add(curListItem)
                If curBA.BankAccountID = Me._Fund.PrimaryBankAccountID Then
                    Me.cmbBankAccount.SelectedIndex = CInt(i)
                End If
            Next
        End If
    End Sub

    Private Sub chkDebtWriteOffDays_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDebtWriteOffDays.CheckStateChanged
        If Me.chkDebtWriteOffDays.Checked Then
            Me.nmDebtWriteOffDays.Enabled = True
        Else
            Me.nmDebtWriteOffDays.Enabled = False
        End If

    End Sub


    Private Sub cmdContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContacts.Click
        ' Any earlier contacts form is disposed first so that each click shows a fresh modal form
        ' bound to the current fund.
        If Me._frmContacts IsNot Nothing Then Me._frmContacts.Dispose()
        Me._frmContacts = New frmFundContacts
        Me._frmContacts.Entity = Me._Fund
        Me._frmContacts.ShowDialog()
    End Sub

    Private Function WarnOnsiteFundChange() As System.Windows.Forms.DialogResult
        Return MsgBox("This fund is currently set as the Onsite Fund for one or more onsite products.  Deactivating this fund could cause issues with posting if the products ")
    End Function

End Class
