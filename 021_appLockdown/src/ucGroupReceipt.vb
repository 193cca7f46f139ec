' Records one combined cash receipt for several residents at once. Picking an account in the
' finder adds that resident with the amount currently entered in UcAdd1, so the amount must be
' typed before the account is chosen. The entity list, the amount table and the list view are kept
' in step by EntityID, which each list view item also carries in its Tag. Save passes the entity
' list and the amount table together to GroupCashReceipt, prints the receipt it returns and then
' closes the screen.
Imports libLockdown

''' <summary>
''' Group Money Receipt: money received for several residents at once, one combined receipt.
''' Each resident is added with the amount entered at that moment.
''' </summary>
Public Class ucGroupReceipt

    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Amount per resident, keyed by EntityID; a key already present marks a duplicate when an
    ''' account is picked.
    ''' </summary>
    Private _Amounts As New Hashtable

    Private Sub ucGroupReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skips runtime setup while the designer hosts the control.
        If Me.DesignMode Then Exit Sub
        UcAdd1.GroupReceiptMode = True
        UcAdd1.ShowHoldFunds = False
        UcAdd1.RemoveCreditCardOption()
        UcAdd1.SetDefaultComment()
        ' Shows "0 resident(s)" and a zero total before anyone is added.
        UpdateTotal()
        UcAccountFind1.Focus()
    End Sub

    Private Sub UpdateTotal()
        ' Sums every stored amount as Long, so the label follows the amount table rather than the
        ' list view.
        Dim Total As Long = 0
        For Each a As Object In _Amounts.Values
            Total += CLng(a)
        Next
        lblTotal.Text = _Residents.Count & " resident(s), total " & MoneyFormat(Total)
    End Sub

    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' Only a committed choice of a real account (ID 1 or more) adds a resident.
        If Not Committed OrElse Entity Is Nothing OrElse Entity.EntityID < 1 Then Exit Sub
        ' The amount is read from UcAdd1 at this moment, so a zero or negative amount is refused
        ' before the resident is added.
        If UcAdd1.Amount <= 0 Then
            MessageBox.Show("Enter the amount for the resident first.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            UcAdd1.nmAmount.Focus()
            Exit Sub
        End If
        ' A duplicate is rejected and the amount first entered for that resident stays.
        If _Amounts.ContainsKey(Entity.EntityID) Then
            MessageBox.Show(Entity.DisplayNameID & " is already in the list.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            _Residents.DBAddToList(Entity)
            _Amounts.Add(Entity.EntityID, UcAdd1.Amount)
            Dim lvi As New ListViewItem(Entity.DisplayNameID)
            lvi.SubItems.Add(MoneyFormat(UcAdd1.Amount))
            lvi.Tag = Entity.EntityID
            lstResidents.Items.Add(lvi)
            UpdateTotal()
        End If
        ' The finder is cleared in both cases, ready for the next resident.
        UcAccountFind1.Clear()
        UcAccountFind1.Focus()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If lstResidents.SelectedItems.Count = 0 Then
            MessageBox.Show("You must select a resident to remove from the list.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Only the first selected item is removed.
        Dim lvi As ListViewItem = lstResidents.SelectedItems(0)
        Dim Resident As FinancialEntity = _Residents.Find(CLng(lvi.Tag))
        If Resident IsNot Nothing Then _Residents.Remove(Resident)
        ' The Tag holds the same EntityID value used as the Hashtable key, so Remove finds the
        ' entry.
        _Amounts.Remove(lvi.Tag)
        lstResidents.Items.Remove(lvi)
        UpdateTotal()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If _Residents.Count = 0 Then
            MessageBox.Show("Please select residents to receive money for.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            UcAccountFind1.Focus()
            Exit Sub
        End If
        If UcAdd1.Comment.Trim.Length = 0 Then
            MessageBox.Show("Please enter a comment.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim frm As New frmWait
        frm.Message = "Receiving Money..."
        frm.Show()
        frm.Refresh()
        Try
            ' Both dates are the current time. On failure the Catch closes the wait form, and the
            ' screen stays open with its list intact for another try.
            Dim TransactionID As Long = FinancialEntity.GroupCashReceipt(_Residents, _Amounts, UcAdd1.Type, UcAdd1.Number, UcAdd1.Comment, Date.Now, Date.Now, "", UcAdd1.IgnoreDebt)
            frm.Close()
            PrintReceipt(ViewPrintEnum.Print, TransactionID, False, False)
            MessageBox.Show("Money received for " & _Residents.Count & " resident(s).", "Lockdown", MessageBoxButtons.OK)
            CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
        Catch ex As Exception
            frm.Close()
            MessageBox.Show("Receipt Failed" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

End Class
