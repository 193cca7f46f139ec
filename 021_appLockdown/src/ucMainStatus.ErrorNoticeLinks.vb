' Handles the details and clear links for the notice rows on the main status control, each row
' being a label plus two links. Every notice's text lives in a string property of
' Globals.GlobalSettings.UserOptions. A details link reads that text and shows it in a message box
' or, for two notices, builds a fuller message or report from it. A clear link sets the same
' property to String.Empty and hides the row's label and both links. Because the details handlers
' read what the clear handlers empty, clicking details after a clear would show empty text, so
' hiding the links together with the clear keeps the two paired. The ACH row's clear handler
' serves four separate error properties through one shared label.
Imports libLockdown
Imports libLockdown.Database
Imports System.Text
Imports appLockdown.libLockdownProgram
Imports appLockdown.modSyncher

Partial Public Class ucMainStatus
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub NewHandheldOrdersEventHandler()
    Public Delegate Sub PostEventHandler()

    Private Sub lnkACHImportClear_Click(sender As System.Object, e As System.EventArgs) Handles lnkACHImportClear.Click
        ' One click clears only the first non-empty error, checked in this order: ACH, Bellanex
        ' billing, SELROLOR kiosk transactions, Lattice refund balance difference. Any later
        ' errors keep their text, but the label and both links are hidden anyway. If all four are
        ' empty, nothing changes.
        If Globals.GlobalSettings.UserOptions.ACHImportError().Length > 0 Then
            Globals.GlobalSettings.UserOptions.ACHImportError() = String.Empty
            Me.lblACHImportProblem.Visible = False
            Me.lnkACHImportClear.Visible = False
            Me.lnkACHImportDetails.Visible = False
        ElseIf Globals.GlobalSettings.UserOptions.BellanexBillingImportError().Length > 0 Then
            Globals.GlobalSettings.UserOptions.BellanexBillingImportError() = String.Empty
            Me.lblACHImportProblem.Visible = False
            Me.lnkACHImportClear.Visible = False
            Me.lnkACHImportDetails.Visible = False
        ElseIf Globals.GlobalSettings.UserOptions.SELROLORKioskTransactionImportError().Length > 0 Then
            Globals.GlobalSettings.UserOptions.SELROLORKioskTransactionImportError() = String.Empty
            Me.lblACHImportProblem.Visible = False
            Me.lnkACHImportClear.Visible = False
            Me.lnkACHImportDetails.Visible = False
        ElseIf Globals.GlobalSettings.UserOptions.LatticeRefundBalanceDifferenceError().Length > 0 Then
            Globals.GlobalSettings.UserOptions.LatticeRefundBalanceDifferenceError() = String.Empty
            Me.lblACHImportProblem.Visible = False
            Me.lnkACHImportClear.Visible = False
            Me.lnkACHImportDetails.Visible = False
        End If
    End Sub

    Private Sub VerifyCashDrawerAccess()
        Dim oCashDrawerList As New CashDrawerList
        ' Finds cash drawer records by the CashDrawerID held in the global settings; the result is
        ' only counted below.
        oCashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByID, Globals.GlobalSettings.CashDrawer.CashDrawerID, False)
        If oCashDrawerList.Count = 0 Then

        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkBondingDrawer.LinkClicked

    End Sub

    Private Sub lnkInventoryImportDetails_Click(sender As System.Object, e As System.EventArgs) Handles lnkInventoryImportDetails.Click
        ' Shows the stored inventory error text unchanged, so what the user sees is whatever text
        ' was saved into the setting.
        MessageBox.Show(Globals.GlobalSettings.UserOptions.AutomaticInventoryAdjustImportError(), "Inventory Import Error in Files", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub lnkInventoryImportClear_Click(sender As System.Object, e As System.EventArgs) Handles lnkInventoryImportClear.Click
        ' Emptying the setting, not just hiding the controls, keeps the row from being shown again
        ' by code that tests this text.
        Globals.GlobalSettings.UserOptions.AutomaticInventoryAdjustImportError() = String.Empty
        Me.lblInventoryImportProblem.Visible = False
        Me.lnkInventoryImportClear.Visible = False
        Me.lnkInventoryImportDetails.Visible = False
    End Sub

    Private Sub lblCollectCommissaryPostingErrorDetails_Click(sender As System.Object, e As System.EventArgs) Handles lblCollectCommissaryPostingErrorDetails.Click
        ' Uses a warning icon, unlike the import and refund errors, which use the error icon.
        MessageBox.Show(Globals.GlobalSettings.UserOptions.CollectCommissaryPostingError, "Collect Commissary Notice", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub lblCollectCommissaryPostingErrorClear_Click(sender As System.Object, e As System.EventArgs) Handles lblCollectCommissaryPostingErrorClear.Click
        ' Assigning String.Empty rather than Nothing keeps later Length checks on this setting
        ' from failing.
        Globals.GlobalSettings.UserOptions.CollectCommissaryPostingError = String.Empty
        Me.lblCollectCommissaryPostingError.Visible = False
        Me.lblCollectCommissaryPostingErrorDetails.Visible = False
        Me.lblCollectCommissaryPostingErrorClear.Visible = False
    End Sub

    Private Sub lnkConflictedRestrictionDetails_Click(sender As System.Object, e As System.EventArgs) Handles lnkConflictedRestrictionsDetails.Click
        MessageBox.Show(Globals.GlobalSettings.UserOptions.ConflictedAutoPostRestrictions, "Conflicted Auto Post Restrictions", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub lnkConflictedRestrictionsClear_Click(sender As System.Object, e As System.EventArgs) Handles lnkConflictedRestrictionsClear.Click
        ' The parentheses after the property name are optional in VB and do not change the
        ' assignment.
        Globals.GlobalSettings.UserOptions.ConflictedAutoPostRestrictions() = String.Empty
        Me.lblConflictedRestrictions.Visible = False
        Me.lnkConflictedRestrictionsDetails.Visible = False
        Me.lnkConflictedRestrictionsClear.Visible = False
    End Sub

    Private Sub lnkOldPreBookingDetails_Click(sender As Object, e As EventArgs) Handles lnkOldPreBookingDetails.Click
        ' The text is shown as stored; the 48-hour limit in the caption is not checked in this
        ' handler.
        MessageBox.Show(Globals.GlobalSettings.UserOptions.OldPreBookings, "Pre-Bookings Older Than 48 Hours", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub lnkOldPreBookingsClear_Click(sender As Object, e As EventArgs) Handles lnkOldPreBookingsClear.Click
        Globals.GlobalSettings.UserOptions.OldPreBookings() = String.Empty
        Me.lblOldPreBookings.Visible = False
        Me.lnkOldPreBookingDetails.Visible = False
        Me.lnkOldPreBookingsClear.Visible = False
    End Sub

    Private Sub lnkSELROLORMissingRestrictionsDetails_Click(sender As System.Object, e As System.EventArgs) Handles lnkSELROLORMissingRestrictionsDetails.Click
        MessageBox.Show(Globals.GlobalSettings.UserOptions.SELROLORMissingRestrictions, "Missing Restrictions", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub lnkSELROLORMissingRestrictionsClear_Click(sender As System.Object, e As System.EventArgs) Handles lnkSELROLORMissingRestrictionsClear.Click
        ' Clears the missing restrictions notice in the same order as the other rows: first the
        ' setting, then the label, then both links.
        Globals.GlobalSettings.UserOptions.SELROLORMissingRestrictions() = String.Empty
        Me.lblSELROLORMissingRestrictions.Visible = False
        Me.lnkSELROLORMissingRestrictionsDetails.Visible = False
        Me.lnkSELROLORMissingRestrictionsClear.Visible = False
    End Sub

    Private Sub lnkDebitRefundFailureDetails_Click(sender As System.Object, e As System.EventArgs) Handles lnkDebitRefundFailureDetails.Click
        MessageBox.Show(Globals.GlobalSettings.UserOptions.DebitRefundFailedError, "Error Refunding Debit Time", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub lnkDebitRefundFailureClear_Click(sender As System.Object, e As System.EventArgs) Handles lnkDebitRefundFailureClear.Click
        ' Here the controls are hidden before the setting is emptied; both happen in one click
        ' handler, so the order makes no difference to the outcome.
        Me.lblDebitRefundFailure.Visible = False
        Me.lnkDebitRefundFailureClear.Visible = False
        Me.lnkDebitRefundFailureDetails.Visible = False
        Globals.GlobalSettings.UserOptions.DebitRefundFailedError() = String.Empty
    End Sub

    Private Sub lnkLANDAVELResidentReleaseDetails_Click(sender As Object, e As EventArgs) Handles lnkLANDAVELResidentReleaseDetails.Click
        Dim oFinancialEntityList = New FinancialEntityList
        ' The stored notification text is wrapped in parentheses and passed as the EntityIDList
        ' filter, so it must already be a list that fits inside them; for example, "12,15" becomes
        ' "(12,15)".
        oFinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, "(" & Globals.GlobalSettings.UserOptions.LANDAVELReleaseResidentErrorNotification() & ")")

        ' Builds the message from each matched entity's DisplayNameID rather than from the raw
        ' stored text, so only IDs that the lookup finds appear in it.
        Dim builder As New StringBuilder
        builder.Append("The following inmates had a failure during their release:")
        builder.Append(vbCrLf)

        Dim incr = 1

        For Each oFinancialEntity In oFinancialEntityList
            If incr Mod 2 <> 0 Then
                builder.Append(vbCrLf)
            End If
            builder.Append(oFinancialEntity.DisplayNameID)
            ' The "; " separator follows every name, the last one included, whenever more than one
            ' entity was found; a single entity gets no separator. For example, two entities A and
            ' B give "A; " and "B; ".
            If oFinancialEntityList.Count > 1 Then
                builder.Append("; ")
            End If
        Next
        MessageBox.Show(builder.ToString(), "Resident Release Failures", MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    Private Sub lnkLANDAVELResidentReleaseClear_Click(sender As Object, e As EventArgs) Handles lnkLANDAVELResidentReleaseClear.Click
        ' Emptying the ID list also means a later details click would pass "()" as the filter.
        Globals.GlobalSettings.UserOptions.LANDAVELReleaseResidentErrorNotification() = String.Empty
        Me.lblLANDAVELResidentReleaseProblem.Visible = False
        Me.lnkLANDAVELResidentReleaseClear.Visible = False
        Me.lnkLANDAVELResidentReleaseDetails.Visible = False
    End Sub

    Private Sub lnkPendingExportsDetails_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPendingExportsDetails.LinkClicked
        ' This row uses the LinkClicked event, which carries LinkLabelLinkClickedEventArgs, rather
        ' than the plain Click event used by most other rows.
        MessageBox.Show(Globals.GlobalSettings.UserOptions.PendingExportFailure, "Pending Export Failures", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub lnkPendingExportsClear_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPendingExportsClear.LinkClicked
        ' Clears the pending export failure text and hides this row's label and both links.
        Globals.GlobalSettings.UserOptions.PendingExportFailure() = String.Empty
        Me.lblPendingExportsFailure.Visible = False
        Me.lnkPendingExportsDetails.Visible = False
        Me.lnkPendingExportsClear.Visible = False
    End Sub

    Private Sub lnkWRAutoTopOffDetails_Click(sender As Object, e As EventArgs) Handles lnkWRAutoTopOffDetails.Click
        ' The value is checked for Nothing before Length is read, so an unset value opens no
        ' report.
        Dim tmp = Globals.GlobalSettings.UserOptions.CaldenexWRAutoTopOffIssues()

        If tmp IsNot Nothing AndAlso tmp.Length > 0 Then

            Dim report As New rptGeneric
            report.Title = "Card Partial Loads And Load Failures"
            report.SubTitle = ""
            ' The stored issue text follows the intro sentence and a blank line, formed by the two
            ' vbCrLf, and is used as is.
            report.Text = "The following Residents' cards may not have loaded properly " & vbCrLf & vbCrLf & tmp
            ' ViewPrintEnum.View opens the report for viewing rather than printing it.
            ShowReport(ViewPrintEnum.View, report, "", 1)
        End If
    End Sub

    Private Sub lnkClearWRCardTopOffIssues_Click(sender As Object, e As EventArgs) Handles lnkClearWRCardTopOffIssues.Click
        ' Clearing does not depend on whether the report above was ever opened; it always empties
        ' the setting and hides the three controls.
        Globals.GlobalSettings.UserOptions.CaldenexWRAutoTopOffIssues() = String.Empty
        Me.lblCaldenexWRAutofillIssues.Visible = False
        Me.lnkWRAutoTopOffDetails.Visible = False
        Me.lnkClearWRCardTopOffIssues.Visible = False
    End Sub

End Class
