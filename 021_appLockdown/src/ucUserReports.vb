' Lets the operator pick a user, a date range and report checkboxes, then sends each chosen report
' to the screen or the printer. Start must be called first: it sets both dates to today, fills the
' user and security group combos, and shows the authentications checkbox only if the current user
' has the required access flag. RunReports saves the resolved dates in _StartDate and _EndDate,
' which PeriodSubTitle formats, and then calls one helper per checked box. The user combo holds
' User objects as values, while the group combo holds user IDs.
Imports libLockdown

Public Class ucUserReports
    ''' <summary>
    ''' Reused by every LoadUserCombo call and refilled there by DBFind.
    ''' </summary>
    Private _UserList As New UserList
    ''' <summary>
    ''' Starts False. picSearch sets it True, and nothing in this control sets it back.
    ''' </summary>
    Private _ShowAllUsers As Boolean = False

    Private _StartDate As Date
    Private _EndDate As Date

    Public Sub Start()
        dtStartDate.Value = Today
        dtEndDate.Value = Today

        LoadUserCombo()

        LoadSecurityGroupCombo()

        UpdateSecurityDisplay()
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim hf As New frmHelpDisplay
        hf.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        hf.Show()
    End Sub
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dim cntrl As Control
        cntrl = Me
        ' Closes this screen through the DisplayStack of the hosting Form1.
        CType(ParentForm, Form1).DisplayStack.CloseScreen(cntrl, False)
    End Sub
    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        Dim User As User
        Dim SomethingChecked As Boolean = False

        ' A start date that can't be parsed becomes 1/1/1990, which leaves the start of the range
        ' effectively open.
        If IsDate(dtStartDate.Text) Then
            _StartDate = CDate(dtStartDate.Text)
        Else
            _StartDate = CDate("1/1/1990")
        End If

        If IsDate(dtEndDate.Text) Then
            _EndDate = MaxDayDate(CDate(dtEndDate.Text))
        Else
            ' An end date that can't be parsed becomes the current moment.
            _EndDate = Now
        End If

        ' The per-user reports run only when a user is selected. Each checked box produces its own
        ' report with the same destination and date range.
        If cmbUsers.SelectedIndex >= 0 Then
            User = cmbUsers.SelectedItem.DataValue

            If chkAllTransactions.Checked Then
                RunUserAllTransactionsReport(Destination, User, _StartDate, _EndDate)
            End If
            If chkChecks.Checked Then
                RunUserCheckPostingReport(Destination, User, _StartDate, _EndDate)
            End If
            If chkMoneyReceipts.Checked Then
                RunUserMoneyReceiptReport(Destination, User, _StartDate, _EndDate)
            End If
            If chkCashDisbursements.Checked Then
                RunUserCashDisburseReport(Destination, User, _StartDate, _EndDate)
            End If
            If chkBilling.Checked Then
                RunUserBillingReport(Destination, User, _StartDate, _EndDate)
            End If
            If chkListUsers.Checked Then
                RunUserList(Destination)
            End If
        End If

        ' Finds the group's assignments by group ID, turns them into a list string, and loads the
        ' users in that list. Setting SomethingChecked stops the no-user prompt from appearing.
        If chkGroupUsers.Checked AndAlso cmbSecurityGroups.SelectedItem IsNot Nothing Then
            Dim rpt As New rptSecurityGroupUsers
            Dim Users As New UserList
            Dim UGA As New UserGroupAssignmentList
            UGA.DBFind(UserGroupAssignmentList.DBFindEnum.ByGroupID, cmbSecurityGroups.SelectedItem.DataValue)
            Users.DBFind(UserList.DBFindEnum.UsersInGroupList, UGA.MakeUserAssignmentListString)
            rpt.Title = "Users"
            rpt.SubTitle = "Security Group: " & cmbSecurityGroups.SelectedItem.DisplayText
            rpt.Users = Users
            ShowReport(Destination, rpt, "", 1)
            SomethingChecked = True
        End If

        If chkUserAuthentications.Checked Then
            RunUserAuthenticationsReport(Destination, User, _StartDate, _EndDate)
            SomethingChecked = True
        End If

        ' Example: with no user selected and only Billing checked, no report runs and this prompt
        ' appears.
        If cmbUsers.SelectedIndex < 0 AndAlso SomethingChecked = False Then
            MsgBox("Please select a user first.", MsgBoxStyle.Exclamation, "No User")
        Else

        End If

    End Sub

    Private Sub LoadUserCombo()
        Try
            Dim User As User
            ' Managers get all users or only active users, depending on _ShowAllUsers.
            ' Non-managers get the users of their own default facility in both cases.
            If _ShowAllUsers Then
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
                    _UserList.DBFind(UserList.DBFindEnum.AllUsers, 0)
                Else
                    _UserList.DBFind(UserList.DBFindEnum.ByDefaultFacilityID, Globals.GlobalSettings.CurrentUser.DefaultFacilityID)
                End If
            Else
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
                    _UserList.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
                Else
                    _UserList.DBFind(UserList.DBFindEnum.ByDefaultFacilityID, Globals.GlobalSettings.CurrentUser.DefaultFacilityID)
                End If
            End If
            ' The filter sorts the combo by UserName and is removed once the combo is filled.
            _UserList.ActivateFilter("", "UserName ASC", DataViewRowState.CurrentRows)

            Dim ValueListItem As Infragistics.Win.ValueListItem

            cmbUsers.Items.Clear()
            For Each User In _UserList
                ValueListItem = New Infragistics.Win.ValueListItem
                ValueListItem.DisplayText = User.UserName
                ValueListItem.DataValue = User
                cmbUsers.Items.Add(ValueListItem)
            Next

            _UserList.DeactivateFilter()
        Catch ex As Exception
            ' A failure partway through can leave the combo partly filled.
            GenericTryAgainError("LOAD ERROR", ex)
        End Try

    End Sub

    Private Sub LoadSecurityGroupCombo()
        Dim SecurityGroupList As New UserList
        ' Groups are loaded through UserList. Each item's DataValue is the UserID, which
        ' RunReports passes to the ByGroupID lookup.
        SecurityGroupList.DBFind(UserList.DBFindEnum.AllGroups, 0)
        SecurityGroupList.ActivateFilter("", "UserName ASC", DataViewRowState.CurrentRows)

        Dim User As User
        Dim ValueListItem As Infragistics.Win.ValueListItem
        ' The items are never cleared here, so a second call would add duplicates.
        For Each User In SecurityGroupList
            ValueListItem = New Infragistics.Win.ValueListItem
            ValueListItem.DisplayText = User.UserName
            ValueListItem.DataValue = User.UserID
            cmbSecurityGroups.Items.Add(ValueListItem)
        Next
    End Sub

    Private Sub picSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSearch.Click
        ' From now on, managers also see inactive users whenever the combo is reloaded.
        _ShowAllUsers = True
        LoadUserCombo()
        MsgBox("All active and inactive users now shown.", vbInformation)
    End Sub

    Private Function PeriodSubTitle() As String
        ' The dates follow the current culture's short date format, for example "Period 1/1/1990
        ' to 3/4/2024".
        Return "Period " & _StartDate.ToShortDateString & " to " & _EndDate.ToShortDateString
    End Function

    Private Sub UpdateSecurityDisplay()
        chkUserAuthentications.Visible = Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ViewUserAccessReports Or User.UserAccessFlag.ViewUserAccessReports)
    End Sub
End Class
