' Handles the clicks and changes on a fund report screen; label and toggle texts and a few shared
' flags are the settings that RunReports reads later. Group reports and comment-row reports block
' each other: each handler acts only while the other's flag is False, then flips its own flag and
' calls its toggle routine. View and Print both call RunReports with a mode. The account finder
' stores the chosen entity in _Fund, and Close asks the parent Form1's display stack to close this
' control.
Imports libLockdown

Partial Public Class ucFundPrinting
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Explicit values 1 to 3 fix the number behind each resident list choice.
    ''' </summary>
    Private Enum ResidentListType
        AllResidents = 1
        CurrentResidents = 2
        FormerResidents = 3
    End Enum

    'Create a bool that tracks if we toggled the comment column reports, on or off.

    'Group Operation Enum

    Private Function BankAccountSubtitle() As String

        Dim Subtitle As String = ""
        Dim i As BankAccount

        'Accounts
        If GlobalSettings.BankAccounts.Count > 1 Then
            ' Matching is by count only, so choosing every configured account gives "All Bank
            ' Accounts" instead of a list of names.
            If _BankAccounts.Count = GlobalSettings.BankAccounts.Count Then
                Subtitle = "  Accounts: " & "All Bank Accounts"
            Else
                Subtitle = " Accounts: "
                For Each i In _BankAccounts
                    Subtitle = Subtitle & i.AccountName & ","
                Next
                ' Drops the trailing comma, so accounts A and B give " Accounts: A,B"; with no
                ' accounts chosen it drops the space instead, giving " Accounts:".
                Subtitle = Subtitle.Substring(0, Subtitle.Length - 1)
            End If
        Else
            ' With one or no configured accounts the report carries no account subtitle.
            Subtitle = ""
        End If

        Return Subtitle
    End Function

    Private Sub picBankAccount_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub UltraPictureBox3_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub lblGroups_Click(sender As System.Object, e As System.EventArgs) Handles lblGroups.Click
        ' Works only while comment-row reports are off; the checklist, operation label and flag
        ' flip together so they stay in step.
        If CommentColumnReportsToggled = False Then
            clbGroups.Visible = Not clbGroups.Visible
            lblGroupOperation.Visible = Not lblGroupOperation.Visible
            GroupReportsToggled = Not GroupReportsToggled
            ToggleGroupReports()
        End If
    End Sub

    Private Sub lblGroupOperation_Click(sender As System.Object, e As System.EventArgs) Handles lblGroupOperation.Click
        ' Each click swaps between the Or and And operations and sets the label text with it.
        If _GroupOperation = clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation Then
            lblGroupOperation.Text = "Any Group"
            _GroupOperation = clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation
        Else
            lblGroupOperation.Text = "All Groups"
            _GroupOperation = clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation
        End If
    End Sub

    Private Sub lblCollectionsDetail_Click(sender As System.Object, e As System.EventArgs) Handles lblCollectionsDetail.Click

        'Only enabled if no groups selected.
        If GroupsEnabled = False Then
            ' Two-state toggle whose label text is the setting itself.
            If lblCollectionsDetail.Text = "Details" Then
                lblCollectionsDetail.Text = "Daily Subtotals"
            Else
                lblCollectionsDetail.Text = "Details"
            End If
        End If
    End Sub

    'Toggle through 3 options on label: Local, Online, All
    Private Sub lblInvoiceDetails_Click(sender As System.Object, e As System.EventArgs) Handles lblInvoiceDetail.Click

        'Only enabled if no groups selected.
        If GroupsEnabled = False Then
            ' Cycles All to Local to Online and back to All; any other text resets to All.
            Select Case lblInvoiceDetail.Text

                Case "All"
                    lblInvoiceDetail.Text = "Local"

                Case "Local"
                    lblInvoiceDetail.Text = "Online"

                Case "Online"
                    lblInvoiceDetail.Text = "All"

                Case Else
                    lblInvoiceDetail.Text = "All"

            End Select
        End If
    End Sub

    Private Sub chkDebtPayments_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkDebtPayments.CheckedChanged
        ' The Active/Inactive toggle can be used only while debt payments are checked.
        tglDebtPaymentActiveUsers.Enabled = chkDebtPayments.Checked
    End Sub

    Private Sub tglDebtPaymentActiveUsers_Click(sender As System.Object, e As System.EventArgs) Handles tglDebtPaymentActiveUsers.Click
        If tglDebtPaymentActiveUsers.Text = "Active" Then
            tglDebtPaymentActiveUsers.Text = "Inactive"
        Else
            tglDebtPaymentActiveUsers.Text = "Active"
        End If
    End Sub

    Private Sub tglBillingComments_Click(sender As System.Object, e As System.EventArgs) Handles tglBillingComments.Click

        ' Blocked while group reports are toggled on, the reverse of the check in lblGroups_Click.
        If GroupReportsToggled = False Then
            If tglBillingComments.Text = "Comment Row Hidden" Then
                tglBillingComments.Text = "Comment Row Shown"
            Else
                tglBillingComments.Text = "Comment Row Hidden"
            End If
            'Toggle reports.
            CommentColumnReportsToggled = Not CommentColumnReportsToggled
            ' Called after the flag flips, so the routine sees the new state.
            ToggleCommentRowReports()
        End If

    End Sub

    Private Sub UltraTabControl1_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged
        'Visibility on tabs.

        If UltraTabControl1.SelectedTab.Text = "Period Reports Until" Then
            ' The "Period Reports Until" tab hides the whole date and time range.
            lblPeriodReports.Visible = False
            lblTo.Visible = False
            dtStartDate.Visible = False
            dtEndDate.Visible = False
            tmStartTime.Visible = False
            tmEndTime.Visible = False
            picTime.Visible = False
        Else


            ' Without _ShowTime the date range and its label show; with it the time pickers also
            ' show, and lblPeriodReports keeps whatever visibility it had.
            If _ShowTime = False Then
                dtStartDate.Visible = True
                dtEndDate.Visible = True
                picTime.Visible = True
                lblTo.Visible = True
                lblPeriodReports.Visible = True

            Else
                lblTo.Visible = True
                dtStartDate.Visible = True
                dtEndDate.Visible = True
                tmStartTime.Visible = True
                tmEndTime.Visible = True
                picTime.Visible = True
            End If
        End If

    End Sub

    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' Only the entity is kept; the Committed flag is ignored.
        _Fund = Entity
    End Sub

    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        RunReports(modPrinting.ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        frmHelp.Show()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' CType throws if the parent form is not a Form1.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
