Imports libLockdown

''' <summary>
''' Handlers of the account screen's fields and small buttons: label cues, the picture-button
''' cues, the search menu, the bond list switch and the notes pop-out.
''' </summary>
Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

#Region "Label cues"

    Private Sub txtDOCNumber_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOCNumber.Enter
        LabelFocus(lblDOCNumber)
    End Sub

    Private Sub txtDOCNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOCNumber.Leave
        LabelUnFocus(lblDOCNumber)
    End Sub

    Private Sub txtDriversLicense_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDriversLicense.Enter
        LabelFocus(lblDriversLicense)
    End Sub

    Private Sub txtDriversLicense_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDriversLicense.Leave
        LabelUnFocus(lblDriversLicense)
    End Sub

    Private Sub txtFederalID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFederalID.Enter
        LabelFocus(lblFederalID)
    End Sub

    Private Sub txtFederalID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFederalID.Leave
        LabelUnFocus(lblFederalID)
    End Sub

    Private Sub txtOPUSID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOPUSID.Enter
        LabelFocus(lblOPUSID)
    End Sub

    Private Sub txtOPUSID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOPUSID.Leave
        LabelUnFocus(lblOPUSID)
    End Sub

    Private Sub txtSocialSecurity_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSocialSecurity.Enter
        LabelFocus(lblSocialSecurity)
    End Sub

    Private Sub txtSocialSecurity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSocialSecurity.Leave
        LabelUnFocus(lblSocialSecurity)
    End Sub

    Private Sub dtScheduledRelease_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtScheduledRelease.Enter
        LabelFocus(lblScheduledRelease)
    End Sub

    Private Sub dtScheduledRelease_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtScheduledRelease.Leave
        LabelUnFocus(lblScheduledRelease)
    End Sub

#End Region

#Region "Fields"

    ''' <summary>A date that fails its mask goes back to the previous value.</summary>
    Private Sub DateMask_MaskValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinMaskedEdit.MaskValidationErrorEventArgs) Handles meBirthdate.MaskValidationError, meBookIn.MaskValidationError, dtScheduledRelease.MaskValidationError
        e.Revert = True
    End Sub

    ''' <summary>Checks and money orders taken at intake carry their number.</summary>
    Private Sub cmbType_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType.SelectionChanged
        Dim NeedsNumber As Boolean = cmbType.SelectedItem IsNot Nothing AndAlso CInt(cmbType.SelectedItem.DataValue) <> Transaction.AddTypeEnum.Cash
        lblNumber.Visible = NeedsNumber
        txtNumber.Visible = NeedsNumber
        If Not NeedsNumber Then txtNumber.Text = ""
    End Sub

    ''' <summary>Each location level lists the places under the level above it.</summary>
    Private Sub cmbLocation1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation1.ValueChanged
        If GlobalSettings.UserOptions.ResidentLocationFields > 1 Then UpdateLocation2Combo()
    End Sub

    Private Sub cmbLocation2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation2.ValueChanged
        If GlobalSettings.UserOptions.ResidentLocationFields > 2 Then UpdateLocation3Combo()
    End Sub

    Private Sub cmbLocation3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation3.ValueChanged
        If GlobalSettings.UserOptions.ResidentLocationFields > 3 Then UpdateLocation4Combo()
    End Sub

#End Region

#Region "Grids"

    ''' <summary>Voided transactions show in red on the account's lists.</summary>
    Private Sub TransactionGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridBonds.InitializeRow, gridDebt.InitializeRow, gridHolds.InitializeRow
        If e.Row.Band.Columns.Exists("IsVoided") AndAlso CBool(e.Row.Cells("IsVoided").Value) Then
            e.Row.CellAppearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>Inactive recurring payments show in gray.</summary>
    Private Sub gridPayments_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPayments.InitializeRow
        If e.Row.Band.Columns.Exists("IsActive") AndAlso Not CBool(e.Row.Cells("IsActive").Value) Then
            e.Row.CellAppearance.ForeColor = Color.Gray
        End If
    End Sub

    Private Sub gridBonds_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridBonds.DoubleClick
        If gridBonds.Selected.Rows.Count = 0 Then Exit Sub
        UltraExplorerBar1_ItemClick(UltraExplorerBar1, New Infragistics.Win.UltraWinExplorerBar.ItemEventArgs(UltraExplorerBar1.Groups("Bond Tasks").Items("View Bond")))
    End Sub

#End Region

#Region "Picture-button cues"

    ''' <summary>
    ''' Enter and Leave, and Down and Up, shift the icon by opposite amounts, so it never drifts.
    ''' </summary>
    Private Sub PictureButton_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles cmdContacts.MouseEnter, picBookingIDEdit.MouseEnter, picEditID.MouseEnter, picPerDiemEdit.MouseEnter
        sender.Width += 2
        sender.Height += 2
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
        sender.BorderStyle = 8
    End Sub

    Private Sub PictureButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cmdContacts.MouseDown, picBookingIDEdit.MouseDown, picEditID.MouseDown, picPerDiemEdit.MouseDown
        sender.BorderStyle = 7
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)
    End Sub

    Private Sub PictureButton_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cmdContacts.MouseUp, picBookingIDEdit.MouseUp, picEditID.MouseUp, picPerDiemEdit.MouseUp
        sender.BorderStyle = 0
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
    End Sub

    Private Sub PictureButton_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles cmdContacts.MouseLeave, picBookingIDEdit.MouseLeave, picEditID.MouseLeave, picPerDiemEdit.MouseLeave
        sender.BorderStyle = 0
        sender.Width -= 2
        sender.Height -= 2
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)
    End Sub

#End Region

#Region "Buttons"

    ''' <summary>Edits the resident's contacts, then shows the saved home address.</summary>
    Private Sub cmdContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdContacts.Click
        If _Inmate Is Nothing OrElse _Inmate.EntityID < 1 Then Exit Sub
        _frmContacts = New frmResidentContacts
        _frmContacts.Entity = _Inmate
        _frmContacts.ShowDialog(Me)
        _frmContacts.UcContactList1.SaveContacts(_Inmate.EntityID)
        _frmContacts.Dispose()
        _frmContacts = Nothing
        LoadContact()
    End Sub

    ''' <summary>The Export link exports the selected debt transfer, as the task bar's Export Debt does.</summary>
    Private Sub lblDebtExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDebtExport.Click
        UltraExplorerBar1_ItemClick(UltraExplorerBar1, New Infragistics.Win.UltraWinExplorerBar.ItemEventArgs(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem With {.Key = "ExportDebt"}))
    End Sub

    Private Sub chkSavings_CheckedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSavings.CheckedValueChanged
        UpdateSavingsDisplay()
    End Sub

    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

    Private Sub btnReturnProperty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReturnProperty.Click
        ReturnProperty()
    End Sub

    ''' <summary>The debt letter covers all dates or only the report period (read as "By Period").</summary>
    Private Sub lblDebtLetterPeriod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDebtLetterPeriod.Click
        lblDebtLetterPeriod.Text = If(lblDebtLetterPeriod.Text = "By Period", "All Dates", "By Period")
    End Sub

    ''' <summary>Assigns facility property to the resident; the property list is redrawn after.</summary>
    Private Sub btnAssignProperty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssignProperty.Click
        If _Inmate Is Nothing OrElse _Inmate.EntityID < 1 Then Exit Sub
        Dim frm As New frmPropertyAssignment
        frm.Resident = _Inmate
        frm.ShowDialog(Me)
        frm.Dispose()
        LoadProperty("")
    End Sub

    ''' <summary>Opens the fix screen for the selected hold; the holds are redrawn once it is fixed.</summary>
    Private Sub FixHold()
        Dim trList As New TransactionList
        trList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CLng(gridHolds.Selected.Rows(0).Cells("TransactionID").Value))
        If trList.Count = 0 Then
            MessageBox.Show("Select a hold to fix", "Lockdown")
            Exit Sub
        End If
        _FixScreen = CType(Me.ParentForm, Form1).ShowFixTransactionsScreen(trList)
        If _FixScreen IsNot Nothing Then
            AddHandler _FixScreen.TransactionsFixed, AddressOf TransactionsFixed
            AddHandler _FixScreen.TransactionsFixed, AddressOf HoldsFixed
        End If
    End Sub

    Private Sub HoldsFixed(ByVal Transactions As TransactionList)
        RemoveHandler _FixScreen.TransactionsFixed, AddressOf HoldsFixed
        DisplayHolds()
    End Sub

    ''' <summary>Holds part of the resident's balance; the holds list is redrawn after.</summary>
    Private Sub cmdNewHold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewHold.Click
        If _Inmate Is Nothing OrElse _Inmate.EntityID < 1 Then Exit Sub
        Dim frm As New frmHoldFunds
        frm.Resident = _Inmate
        If frm.ShowDialog(Me) = DialogResult.OK Then
            DisplayHolds()
            UcInmateStatus1.UpdateDisplay()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>Enters a new bond for the resident; the bond list is redrawn after.</summary>
    Private Sub cmdNewBond_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewBond.Click
        If _Inmate Is Nothing OrElse _Inmate.EntityID < 1 Then Exit Sub
        Dim frm As New frmBondEdit
        frm.Resident = _Inmate
        frm.ShowDialog(Me)
        DisplayBonds()
        frm.Dispose()
    End Sub

    ''' <summary>Switches the bond list between open bonds and all bonds.</summary>
    Private Sub cmdShowAllBonds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowAllBonds.Click
        _ShowAllBonds = Not _ShowAllBonds
        cmdShowAllBonds.Text = If(_ShowAllBonds, "Show Open Bonds", "Show All Bonds")
        DisplayBonds()
    End Sub

    Private Sub timBondUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timBondUpdate.Tick
        timBondUpdate.Enabled = False
        If Not Me.IsDisposed Then DisplayBondTotal()
    End Sub

    ''' <summary>Opens the comment in a larger window; Save copies it back.</summary>
    Private Sub lblPopoutNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPopoutNotes.Click
        Dim frm As New frmPopoutNotes
        frm.txtComment.Text = txtComment.Text
        If frm.ShowDialog(Me) = DialogResult.OK Then txtComment.Text = frm.txtComment.Text
        frm.Dispose()
    End Sub

    ''' <summary>Opens the booking ID for editing, for users allowed to edit it.</summary>
    Private Sub picBookingIDEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBookingIDEdit.Click
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.EditBookingIDs) Then
            txtBookingID.Visible = True
            txtBookingID.Enabled = True
            txtBookingID.BringToFront()
            txtBookingID.Focus()
        Else
            MessageBox.Show("You are not allowed to edit Booking IDs.", "Lockdown")
        End If
    End Sub

#End Region

End Class
