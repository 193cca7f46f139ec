' Lets the user build a list of residents and pay one amount to all of them from a chosen fund in
' one group transaction. Residents are added one at a time through the account finder or all at
' once by picking a transactional restriction, and are removed through a grid button or the delete
' command. Each change to the shared Residents list is followed by BindResidentGrid. Start must
' run first to prepare the check, bill and restriction controls. Saving posts the payment, prints
' receipts, raises ResidentsBilled and closes the screen.
Imports clDatabase
Imports libLockdown
Imports libLockdown.Globals
Public Class ucGroupPay
    ''' <summary>
    ''' Holds every restriction loaded by LoadRestrictionsCombo; the combo items point at these
    ''' Restriction objects.
    ''' </summary>
    Private _Restrictions As New RestrictionList
    ''' <summary>
    ''' Raised only after a group payment has posted and its receipts have printed, just before the
    ''' screen closes.
    ''' </summary>
    Event ResidentsBilled()
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub optDisburse_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        UpdateDisplay()

    End Sub
    ''' <summary>
    ''' Focuses the finder and sets the check to print if either print option is on. The check is
    ''' tied to the cash drawer's bank account. It then fills the restriction combo and relabels the
    ''' bill control as the paying side, hiding its search icon and keeping residents out of its
    ''' account picker.
    ''' </summary>
    Sub Start()
        UcAccountFind1.AutoSelectNextControl = False
        UcAccountFind1.Focus()
        UcCheck1.PrintCheck = GlobalSettings.UserOptions.CheckPrintDefault("") Or GlobalSettings.UserOptions.PrintCheckByDefault("")
        UcCheck1.BankAccount = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, GlobalSettings.CashDrawer.BankAccountID)
        UcCheck1.Start()
        LoadRestrictionsCombo()
        UpdateDisplay()
        UcBill1.lblPayTo.Text = "Pay From"
        UcBill1.picSearch.Visible = False
        UcBill1.ucPayAccount.ShowResidents = False

    End Sub
    Private Sub UpdateDisplay()
        Try
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Loads all restrictions sorted by name and appends an item only for those marked
    ''' transactional, storing the Restriction itself as the item's value.
    ''' </summary>
    Private Sub LoadRestrictionsCombo()
        Dim item As Infragistics.Win.ValueListItem
        Dim res As Restriction
        _Restrictions.DBFind(libLockdown.RestrictionList.DBFindEnum.All, 0)
        _Restrictions.ActivateFilter(Filter:="", Sort:="Name ASC", RowState:=DataViewRowState.CurrentRows)
        For Each res In _Restrictions
            If res.TransactionalRestriction Then
                item = New Infragistics.Win.ValueListItem
                item.DisplayText = res.Name
                item.DataValue = res
                cmbRestrictions.Items.Add(item)
            End If
        Next
    End Sub
    ''' <summary>
    ''' BeginUpdate is matched by EndUpdate on both branches. An empty Residents list hides the grid
    ''' instead of binding it.
    ''' </summary>
    Private Sub BindResidentGrid()
        gridResidents.BeginUpdate()
        If Residents.Count > 0 Then
            If gridResidents.Selected IsNot Nothing AndAlso gridResidents.Selected.Rows.Count > 0 Then
                gridResidents.Selected.Rows.Clear()
            End If

            gridResidents.Visible = True
            gridResidents.DataSource = Residents
            gridResidents.DataBind()
            gridResidents.EndUpdate()
            gridResidents.Refresh()
        Else
            gridResidents.Visible = False
            gridResidents.EndUpdate()
        End If
        ' Clearing the selection first makes the last row the only selected one, so
        ' Selected.Rows(0) is that row when it is scrolled into view; an empty grid skips this.
        gridResidents.Selected.Rows.Clear()
        If gridResidents.Rows.Count > 0 Then
            gridResidents.Rows(gridResidents.Rows.Count - 1).Selected = True
            gridResidents.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(gridResidents.Selected.Rows(0))
        End If
    End Sub
    ''' <summary>
    ''' Only committed picks are handled, and only active entities are added. An inactive resident
    ''' raises a message when the option is on, and any other inactive entity is dropped silently.
    ''' The finder is cleared and refocused in every committed case.
    ''' </summary>
    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        If Committed Then
            If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents("") AndAlso Not Entity.IsActive AndAlso Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            Else
                If Entity.IsActive Then
                    Residents.DBAddToList(Entity)
                    BindResidentGrid()
                End If
            End If
            UcAccountFind1.Clear()
            UcAccountFind1.Focus()
        End If
    End Sub
    Private Sub cmdRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim entFunds As New FinancialEntityList
        Dim TransactionID As Long
        ' The flag is set when validation fails; the payment runs only while it stays False. For
        ' example, an amount of 0 shows the warning and stops here.
        Dim GoodToGo As Boolean = False
        If UcBill1.nmAmount.Value = 0 Then
            GoodToGo = True
            MessageBox.Show("Amount must be greater than $0", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            UcBill1.nmAmount.Focus()
        ElseIf UcBill1.PayEntity.EntityID = 0 Then
            GoodToGo = True
            MessageBox.Show("You must enter which fund to pay from", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            UcBill1.ucPayAccount.Focus()
        End If

        If Not GoodToGo Then
            If Residents.Count = 0 Then
                MessageBox.Show("Please select residents to pay.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                UcAccountFind1.Focus()
            Else
                Dim frm As New frmWait
                frm.Message = "Paying Residents..."
                frm.Show()
                frm.Refresh()
                Try

                    ' Looks up the group fund entity named in the user options. Only its count is
                    ' checked here; if none is found, the throw lands in the Catch and shows as
                    ' "Bill Failed".
                    entFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.ReleaseGroupFundEntityID(""))
                    If entFunds.Count < 1 Then Throw New Exception("Could not locate collection fund.")
                    ' Sorting by last name means GroupPayInternal receives the residents in that
                    ' order.
                    Residents.ActivateFilter("", "LastName ASC", DataViewRowState.CurrentRows)
                    ' The returned transaction ID drives both printouts that follow.
                    TransactionID = FinancialEntity.GroupPayInternal(Nothing, UcBill1.PayEntity, UcBill1.nmAmount.Value, UcBill1.Comment, GlobalSettings.CashDrawer.BankAccountID, Residents, Date.Now, Date.Now, "", UcBill1.TagID)
                    modPrinting.PrintReceipt(modPrinting.ViewPrintEnum.Print, TransactionID, False, GlobalSettings.UserOptions.PrintOptions.PrintBillResidentReceipt(""))
                    modReports.PrintGroupBillReceipts(modPrinting.ViewPrintEnum.Print, TransactionID)
                    frm.Close()
                    MessageBox.Show("Residents successfully paid", "ResidentsPaid", MessageBoxButtons.OK)
                    RaiseEvent ResidentsBilled()
                    CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)


                Catch ex As Exception

                    ' The wait form is closed here and on success, but not in a Finally, so each
                    ' path closes it itself.
                    frm.Close()
                    MessageBox.Show("Bill Failed" & Environment.NewLine & ex.Message)
                End Try
            End If
        End If
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim SaveResident As FinancialEntity
        ' Removes the resident whose EntityID matches the first selected row. A selected row whose
        ' resident is missing from the list gives an internal error message.
        If gridResidents.Selected.Rows.Count > 0 Then
            SaveResident = Residents.Find(CLng(gridResidents.Selected.Rows(0).Cells("EntityID").Value))
            If SaveResident IsNot Nothing Then
                Residents.Remove(SaveResident)
                BindResidentGrid()
            Else
                MessageBox.Show("Internal error.  Could not find Resident in the list.")
            End If
        Else
            MessageBox.Show("You must select a resident to remove from the list.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub
    ''' <summary>
    ''' Rebuilds Residents from the chosen restriction. A nonzero primary resident restriction
    ''' option is also queried into the same list. Manual-assign restrictions search with an OR
    ''' operation and auto-assign ones with AND. A restriction flagged both ways runs both searches.
    ''' </summary>
    Private Sub cmbRestrictions_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRestrictions.SelectionChangeCommitted
        Dim res As RestrictionList
        Dim res1 As Restriction = cmbRestrictions.SelectedItem.DataValue
        Dim frm As New frmWait()
        Try
            frm.Message = "Finding Residents"
            frm.Show()
            frm.BringToFront()
            frm.Refresh()

            Residents.Clear()

            res = New RestrictionList
            res.DBFind(RestrictionList.DBFindEnum.ByID, res1.RestrictionID)
            If GlobalSettings.UserOptions.PrimaryResidentRestriction("") <> 0 Then res.DBFind(False, RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.PrimaryResidentRestriction(""))

            If res1.IsManualAssign Then
                Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, 0, 0, res, SearchParameterGroup.LogicalOperationEnum.OrOperation)
            End If
            If res1.IsAutoAssign Then
                Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, 0, 0, res, False, SearchParameterGroup.LogicalOperationEnum.AndOperation, True, True)
            End If

            BindResidentGrid()
            UcAccountFind1.Clear()
            UcAccountFind1.Focus()

        Finally
            ' Always closes the wait form. Exceptions are not caught here, so they still
            ' propagate.
            frm.Close()
        End Try
    End Sub

    Public Sub picSearch_Click(sender As Object, e As EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

    ''' <summary>
    ''' Reacts only to buttons in the Delete column and removes that row's resident by EntityID,
    ''' then rebinds.
    ''' </summary>
    Private Sub gridResidents_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridResidents.ClickCellButton
        Dim SaveResident As FinancialEntity
        If e.Cell.Column Is gridResidents.DisplayLayout.Bands(0).Columns("Delete") Then
            SaveResident = Residents.Find(CType(e.Cell.Row.Cells("EntityID").Value, Long))
            If SaveResident IsNot Nothing Then
                Residents.Remove(SaveResident)
                BindResidentGrid()
            Else
                MessageBox.Show("Internal error.  Could not find Resident in the list.")
            End If
        End If
    End Sub

End Class
