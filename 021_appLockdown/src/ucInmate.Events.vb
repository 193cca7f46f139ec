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

    ''' <summary>
    ''' Voided transactions show in red on the account's lists. Owe is what is left to pay: of a
    ''' bill what is not yet collected, of a bond its principal and fees (GetBondOwedAmount).
    ''' </summary>
    Private Sub TransactionGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridBonds.InitializeRow, gridDebt.InitializeRow, gridHolds.InitializeRow
        If e.Row.Band.Columns.Exists("IsVoided") AndAlso CBool(e.Row.Cells("IsVoided").Value) Then
            e.Row.CellAppearance.ForeColor = Color.Red
        End If
        If Not e.Row.Band.Columns.Exists("Owe") Then Exit Sub
        Dim Owed As Long = CLng(e.Row.Cells("WriteAmount").Value) - CLng(e.Row.Cells("ClrAmount").Value)
        If sender Is gridBonds Then Owed = CType(gridBonds.DataSource, TransactionList).Find(CLng(e.Row.Cells("TransactionID").Value)).GetBondOwedAmount
        e.Row.Cells("Owe").Value = MoneyFormat(Owed)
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

    ''' <summary>Opens the selected item of the property grid for editing, as the property screen does.</summary>
    Private Sub gridProperty_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridProperty.DoubleClick
        If gridProperty.Selected.Rows.Count = 0 OrElse Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ResidentProperty) Then Exit Sub
        Dim Item As ResidentProperty = _ResidentPropertyList.Find(CInt(gridProperty.Selected.Rows(0).Cells("ResidentPropertyID").Value))
        If Item Is Nothing Then Exit Sub
        Dim Screen As New frmPropertyEdit
        Screen.Resident = _Inmate
        Screen.ResidentProperty = Item
        Screen.CompleteEdit = True
        Screen.ShowDialog(_PropertyGroupList, _ResidentPropertyList, True, "", "", "")
        LoadProperty(Item.GUIDReference)
    End Sub

    ''' <summary>Descriptions and comments run long: rows grow to show them, as the restrictions grid's do.</summary>
    Private Sub gridProperty_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridProperty.InitializeLayout
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
    End Sub

    ''' <summary>Each item shows its condition and group name, as the property screen's rows do.</summary>
    Private Sub gridProperty_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridProperty.InitializeRow
        Dim Item As ResidentProperty = _ResidentPropertyList.Find(CInt(e.Row.Cells("ResidentPropertyID").Value))
        If Item Is Nothing Then Exit Sub
        If e.Row.Band.Columns.Exists("Condition") Then e.Row.Cells("Condition").Value = Item.GetConditionName
        Dim Group As PropertyGroup = If(_PropertyGroupList Is Nothing, Nothing, _PropertyGroupList.Find(Item.PropertyGroupID))
        If Group IsNot Nothing AndAlso e.Row.Band.Columns.Exists("GroupName") Then e.Row.Cells("GroupName").Value = Group.GroupName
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

    ''' <summary>
    ''' Starts a new resident under the next automatic ID (one above the highest numeric resident
    ''' ID, at least the minimum digits), as an unknown ID typed in the search starts one.
    ''' </summary>
    Private Sub lblNewAutoID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNewAutoID.Click
        If Not GlobalSettings.CurrentUser.IsAllowed(FinancialEntity.SecureAction) Then Exit Sub
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim Highest As Long = 0, ID As Long
        For Each Resident As FinancialEntity In Residents
            If Long.TryParse(Resident.ResidentIDString, ID) Then Highest = Math.Max(Highest, ID)
        Next
        AddInmateMode = True
        _Inmate = New FinancialEntity
        _Inmate.ResidentIDString = (Highest + 1).ToString.PadLeft(GlobalSettings.UserOptions.ResidentIDMinDigits, "0"c)
        DisplayInmateInfo()
        txtFirstName.Focus()
    End Sub

    ''' <summary>Asks the site's phone interface for the resident's phone balance again, as the release refreshes it.</summary>
    Private Sub lblPhoneBalance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPhoneBalance.Click
        If AddInmateMode OrElse _Inmate Is Nothing OrElse _Inmate.EntityID < 1 Then Exit Sub
        Dim Fetch As Threading.WaitCallback = Nothing
        With GlobalSettings.UserOptions
            If .SyvedexDebitInterfaceEnabled Then
                _SyvedexDebitService.GetBalanceEntity = _Inmate
                Fetch = Sub(State) _SyvedexDebitService.DebitInquiry(_Inmate)
            ElseIf .CysaRiaInterfaceEnabled OrElse .CysaRiaWSInterfaceEnabled OrElse .CysaRiaXMLInterfaceEnabled Then
                _CysariaDebitService.GetBalanceResidentID = _Inmate.ResidentIDString
                _CysariaDebitService.ExportSiteCode = .ExportSiteCode
                _CysariaDebitService.WSEndpoint = .AlvoZaKioskServiceEndpoint
                Fetch = AddressOf _CysariaDebitService.GetBalance
            ElseIf .QuaviLiaWSInterfaceEnabled Then
                _QuaviLiaService.GetBalanceResidentID = _Inmate.ResidentIDString
                Fetch = AddressOf _QuaviLiaService.GetBalance
            ElseIf .ComAppDebitWSInterfaceEnabled Then
                _ComAppDebitTimeService.GetBalanceResidentID = _Inmate.ResidentIDString
                Fetch = AddressOf _ComAppDebitTimeService.GetBalance
            End If
        End With
        If Fetch Is Nothing Then Exit Sub
        lblPhoneBalanceValue.Visible = True
        lblPhoneBalanceValue.Text = "Loading..."
        Threading.ThreadPool.QueueUserWorkItem(Fetch)
    End Sub

    ''' <summary>Changes the resident's phone password to the number entered (the link shows with the PIN reset right).</summary>
    Private Sub lblResetPhonePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblResetPhonePassword.Click
        If _Inmate Is Nothing OrElse _Inmate.EntityID < 1 Then Exit Sub
        Dim GetInfoForm As New frmGetInfo
        GetInfoForm.ShowDialog("Enter the new phone password for " & _Inmate.DisplayName & ".", "Phone Password")
        If GetInfoForm.DialogResult <> DialogResult.OK Then Exit Sub
        Dim Password As Integer
        If Not Integer.TryParse(CStr(GetInfoForm.UserInput).Trim, Password) OrElse Password < 0 Then
            MsgBox("The phone password must be a number.")
            Exit Sub
        End If
        _Inmate.PhonePassword = Password
        _Inmate.DBUpdate(Nothing)
        MsgBox("The phone password has been changed.")
    End Sub

    ''' <summary>Shows the resident's debt owed to one fund: the all-debt report for the fund picked, over the report dates.</summary>
    Private Sub lblAllDebtByFund_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAllDebtByFund.Click
        If _Inmate Is Nothing OrElse _Inmate.EntityID < 1 Then Exit Sub
        Dim Funds As New SortedList
        For Each Fund As FinancialEntity In GlobalSettings.SiteFunds
            Funds(Fund.Name) = CInt(Fund.EntityID)
        Next
        Dim GetInfoForm As New frmGetInfo
        GetInfoForm.ShowDialog("Select the fund.", "Debt By Fund", frmGetInfo.DataType.Dropdown, Funds)
        If GetInfoForm.DialogResult <> DialogResult.OK OrElse GetInfoForm.UserInput Is Nothing Then Exit Sub
        RunAllDebtReport(ViewPrintEnum.View, _Inmate, CDate(dtStartDate.Value).Date, MaxDayDate(CDate(dtEndDate.Value)), CInt(GetInfoForm.UserInput.DataValue))
    End Sub

    ''' <summary>Export Debt is offered while a debt transfer is selected, the transaction it exports.</summary>
    Private Sub UcTransactionList1_SelectionChanged() Handles UcTransactionList1.SelectionChanged
        Dim Selected As Transaction = UcTransactionList1.SelectedTransaction
        UltraExplorerBar1.Groups("Common Tasks").Items("ExportDebt").Visible = Selected IsNot Nothing AndAlso Selected.Type = Transaction.TransactionType.ResidentDebtTransfer
    End Sub

    ''' <summary>A new mask shows the resident's birthdate again in it.</summary>
    Private Sub meBirthdate_MaskChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinMaskedEdit.MaskChangedEventArgs) Handles meBirthdate.MaskChanged
        If _Inmate IsNot Nothing AndAlso _Inmate.Birthday > #1/1/1900# Then meBirthdate.Text = _Inmate.Birthday
    End Sub

    ''' <summary>The resident's picture (PhotoFile in the photo folder) loads once the resident shows.</summary>
    Private Sub timLoadPicture_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timLoadPicture.Tick
        timLoadPicture.Stop()
        Dim PhotoPath As String = If(_Inmate Is Nothing OrElse String.IsNullOrEmpty(_Inmate.PhotoFile), "", IO.Path.Combine(GlobalSettings.UserOptions.PhotoFolder, _Inmate.PhotoFile))
        picResident.Image = If(PhotoPath <> "" AndAlso IO.File.Exists(PhotoPath), Image.FromFile(PhotoPath), Nothing)
    End Sub

    ''' <summary>Enter in the first name moves on to the middle name, as Tab does.</summary>
    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtMiddleName.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>Frames the resident's picture on its page.</summary>
    Private Sub UltraTabPageControl2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles UltraTabPageControl2.Paint
        If picResident.Visible Then ControlPaint.DrawBorder(e.Graphics, Rectangle.Inflate(picResident.Bounds, 1, 1), Color.Gray, ButtonBorderStyle.Solid)
    End Sub

#End Region

End Class
