Imports libLockdown

''' <summary>
''' The status center's facility line, its minute refresh of the notices that the service and the
''' interfaces leave in the site options, and the links of those notices.
''' </summary>
Partial Public Class ucMainStatus
    Inherits System.Windows.Forms.UserControl

#Region " Facility "

    ''' <summary>
    ''' Shows the current facility under the status center title.
    ''' </summary>
    Private Sub LoadFacilityName()
        If Globals.GlobalSettings.CurrentFacility IsNot Nothing Then
            lblStatusCenter2.Text = Globals.GlobalSettings.CurrentFacility.Name
        Else
            lblStatusCenter2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Offers "Change Facility" once the site has more than one facility.
    ''' </summary>
    Private Sub CheckForNewFacilities()
        Dim oFacilities As New FacilityList
        oFacilities.DBFind(FacilityList.DBFindEnum.AllActive, 0)
        lnkChangeFacility.Visible = oFacilities.Count > 1
    End Sub

    Private Sub lnkChangeFacility_Click(sender As Object, e As EventArgs) Handles lnkChangeFacility.Click
        Dim frm As New frmSelectFacility
        If frm.ShowDialog(Me) = DialogResult.OK AndAlso frm.SelectedFacility IsNot Nothing Then
            Globals.GlobalSettings.LoadFacilityByID(frm.SelectedFacility.FacilityID)
            LoadFacilityName()
        End If
        frm.Dispose()
    End Sub

#End Region

#Region " Notices "

    ''' <summary>
    ''' Once a minute: shows each notice whose text is set and hides the ones cleared elsewhere.
    ''' </summary>
    Private Sub timMinuteStatus_Tick(sender As Object, e As EventArgs) Handles timMinuteStatus.Tick
        Try
            Dim Options As UserOptions = Globals.GlobalSettings.UserOptions

            ShowNotice(ACHImportErrorText().Length > 0, lblACHImportProblem, lnkACHImportDetails, lnkACHImportClear)
            ShowNotice(Options.AutomaticInventoryAdjustImportError().Length > 0, lblInventoryImportProblem, lnkInventoryImportDetails, lnkInventoryImportClear)
            ShowNotice(Options.CollectCommissaryPostingError().Length > 0, lblCollectCommissaryPostingError, lblCollectCommissaryPostingErrorDetails, lblCollectCommissaryPostingErrorClear)
            ShowNotice(Options.ConflictedAutoPostRestrictions().Length > 0, lblConflictedRestrictions, lnkConflictedRestrictionsDetails, lnkConflictedRestrictionsClear)
            ShowNotice(Options.OldPreBookings().Length > 0, lblOldPreBookings, lnkOldPreBookingDetails, lnkOldPreBookingsClear)
            ShowNotice(Options.SELROLORMissingRestrictions().Length > 0, lblSELROLORMissingRestrictions, lnkSELROLORMissingRestrictionsDetails, lnkSELROLORMissingRestrictionsClear)
            ShowNotice(Options.DebitRefundFailedError().Length > 0, lblDebitRefundFailure, lnkDebitRefundFailureDetails, lnkDebitRefundFailureClear)
            ShowNotice(Options.LANDAVELReleaseResidentErrorNotification().Length > 0, lblLANDAVELResidentReleaseProblem, lnkLANDAVELResidentReleaseDetails, lnkLANDAVELResidentReleaseClear)
            ShowNotice(Options.PendingExportFailure().Length > 0, lblPendingExportsFailure, lnkPendingExportsDetails, lnkPendingExportsClear)
            ShowNotice(Options.CaldenexWRAutoTopOffIssues().Length > 0, lblCaldenexWRAutofillIssues, lnkWRAutoTopOffDetails, lnkClearWRCardTopOffIssues)
            ShowNotice(CommissaryErrorText().Length > 0, lblCommissaryError, lblCommissaryErrorDetails, lblCommissaryErrorClear)
            ShowNotice(Options.BondingInterfaceError().Length > 0, lblBondingInterfaceError, lnkBondingInterfaceDetails, lnkBondingInterfaceClear)

            LoadBondOuts()
        Catch Ex As SqlClient.SqlException
            If Globals.GlobalSettings.UserOptions.HideTimerExceptions("") Then
                EventLogEntry(Me.GetType, "Generic Sql Exception: ", EventLogType.Error, Ex)
            Else
                Throw
            End If
        End Try
    End Sub

    Private Sub ShowNotice(ByVal Show As Boolean, ByVal Notice As Control, ByVal Details As Control, ByVal Clear As Control)
        Notice.Visible = Show
        Details.Visible = Show
        Clear.Visible = Show
    End Sub

    ''' <summary>
    ''' The import error that the ACH notice shows and clears first, in the order of its Clear link.
    ''' </summary>
    Private Function ACHImportErrorText() As String
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        If Options.ACHImportError().Length > 0 Then Return Options.ACHImportError()
        If Options.BellanexBillingImportError().Length > 0 Then Return Options.BellanexBillingImportError()
        If Options.SELROLORKioskTransactionImportError().Length > 0 Then Return Options.SELROLORKioskTransactionImportError()
        Return Options.LatticeRefundBalanceDifferenceError()
    End Function

    ''' <summary>
    ''' The commissary purchase import errors: the commissary import first, then the billing import.
    ''' </summary>
    Private Function CommissaryErrorText() As String
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        If Options.WVCommissaryImportError().Length > 0 Then Return Options.WVCommissaryImportError()
        Return Options.GenericBillingImportError()
    End Function

    Private Sub lnkACHImportDetails_Click(sender As Object, e As EventArgs) Handles lnkACHImportDetails.Click
        MessageBox.Show(ACHImportErrorText(), "Import Problem", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub lblCommissaryErrorDetails_Click(sender As Object, e As EventArgs) Handles lblCommissaryErrorDetails.Click
        MessageBox.Show(CommissaryErrorText(), "Commissary Purchase Import Problem", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Clears the error shown, as the ACH notice does; a second one shows at the next refresh.
    ''' </summary>
    Private Sub lblCommissaryErrorClear_Click(sender As Object, e As EventArgs) Handles lblCommissaryErrorClear.Click
        If Globals.GlobalSettings.UserOptions.WVCommissaryImportError().Length > 0 Then
            Globals.GlobalSettings.UserOptions.WVCommissaryImportError() = String.Empty
        Else
            Globals.GlobalSettings.UserOptions.GenericBillingImportError() = String.Empty
        End If
        ShowNotice(False, lblCommissaryError, lblCommissaryErrorDetails, lblCommissaryErrorClear)
    End Sub

    Private Sub lnkBondingInterfaceDetails_Click(sender As Object, e As EventArgs) Handles lnkBondingInterfaceDetails.Click
        MessageBox.Show(Globals.GlobalSettings.UserOptions.BondingInterfaceError(), "Bonding Interface Import Problem", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub lnkBondingInterfaceClear_Click(sender As Object, e As EventArgs) Handles lnkBondingInterfaceClear.Click
        Globals.GlobalSettings.UserOptions.BondingInterfaceError() = String.Empty
        ShowNotice(False, lblBondingInterfaceError, lnkBondingInterfaceDetails, lnkBondingInterfaceClear)
    End Sub

    ''' <summary>
    ''' Looks again whether the user has bank account access, e.g. after an administrator gave it.
    ''' </summary>
    Private Sub lblBankAccountError_Click(sender As Object, e As EventArgs) Handles lblBankAccountError.Click
        If CheckBankAccount() Then
            lblBankAccountError.Visible = False
            lblContactAdmin.Visible = lblCashDrawerError.Visible
        End If
    End Sub

    Private Sub lnkSettlements_Click(sender As Object, e As EventArgs) Handles lnkSettlements.Click
        DirectCast(ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Settlement, True)
    End Sub

#End Region

#Region " Bond outs "

    ''' <summary>
    ''' Lists the residents of the bond-out notice (a comma list of account IDs left by the
    ''' service).
    ''' </summary>
    Private Sub LoadBondOuts()
        Dim BondOuts As String = Globals.GlobalSettings.UserOptions.BondOutNotificationStatus("")
        cmbBondOuts.Items.Clear()
        If BondOuts.Length > 0 Then
            Dim Residents As New FinancialEntityList
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.MultipleEntityIDs, "(" & BondOuts & ")")
            For Each Resident As FinancialEntity In Residents
                cmbBondOuts.Items.Add(Resident.EntityID, Resident.DisplayNameID)
            Next
            If cmbBondOuts.Items.Count > 0 Then cmbBondOuts.SelectedIndex = 0
        End If
        lblBondOuts.Visible = cmbBondOuts.Items.Count > 0
        cmbBondOuts.Visible = cmbBondOuts.Items.Count > 0
        lblRemoveFromList.Visible = cmbBondOuts.Items.Count > 0 AndAlso Globals.GlobalSettings.CurrentUser.IsPersonalAllowed(User.UserAccessFlag.BondoutRemoval)
    End Sub

    ''' <summary>
    ''' Takes the selected resident off the bond-out notice.
    ''' </summary>
    Private Sub lblRemoveFromList_Click(sender As Object, e As EventArgs) Handles lblRemoveFromList.Click
        If cmbBondOuts.SelectedItem Is Nothing Then Exit Sub
        Dim Removed As String = CStr(cmbBondOuts.SelectedItem.DataValue)
        Dim Remaining As New List(Of String)
        For Each ID As String In Globals.GlobalSettings.UserOptions.BondOutNotificationStatus("").Split(","c)
            If ID.Trim.Length > 0 AndAlso ID.Trim <> Removed Then Remaining.Add(ID.Trim)
        Next
        Globals.GlobalSettings.UserOptions.BondOutNotificationStatus("") = String.Join(",", Remaining)
        LoadBondOuts()
    End Sub

#End Region

End Class
