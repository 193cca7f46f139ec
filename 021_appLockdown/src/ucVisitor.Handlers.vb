' Drives the visitor screen across its three tabs. The embedded finder UcVisitorFind2 loads a
' visitor through AccountSelected; for a user with EditVisitors, a search that matches nothing
' switches the screen into add mode through VisitorNotFound. _Visitor and _AddVisitorMode are the
' shared state: ShowVisitor and ClearVisitor set both, cmdSave_Click picks CreateVisitor or
' UpdateVisitor from them, and the tab guard and explorer-bar tasks refuse to act while _Visitor
' is Nothing. Start must run first, because it creates the service client, fills _States and the
' state combo in the same order, and loads the user list for the visit reports.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The visitor screen: find a visitor (or add one by driver license number) on the Account tab,
''' their visits on the Visits tab, and their visit reports on the Reports tab. Visitors and visits
''' are kept by the visitation log service.
''' </summary>
Partial Public Class ucVisitor

    ''' <summary>
    ''' The token is read from the user options on every access, so each service call below picks up
    ''' the current setting.
    ''' </summary>
    Private ReadOnly Property Token() As String
        Get
            Return GlobalSettings.UserOptions.VisitationLogToken("")
        End Get
    End Property

    ''' <summary>
    ''' The site code comes from the credit card settings and goes with every visitation log call
    ''' next to Token.
    ''' </summary>
    Private ReadOnly Property SiteCode() As String
        Get
            Return GlobalSettings.UserOptions.CreditCardSiteCode("")
        End Get
    End Property

    ''' <summary>
    ''' New answer components are built from GetCreds for each request rather than cached on the
    ''' screen.
    ''' </summary>
    Private Function Creds() As VisitationLogService.AnswerComponents
        Return WSTokenManager.GetServiceAnswerComponents(Of VisitationLogService.AnswerComponents)(GetCreds())
    End Function

    ''' <summary>
    ''' Run by DisplayStack when the screen opens.
    ''' </summary>
    Public Sub Start()
        ' The service client must exist before any save, because cmdSave_Click calls _WS directly.
        _WS = GlobalSettings.GetVisitationLogService
        ' _States and cmbDLState are filled in the same order, since ShowVisitor and cmdSave_Click
        ' turn a combo index into a _States entry and back.
        _States = State.GetStates()
        cmbDLState.Items.Clear()
        For Each st As State In _States
            cmbDLState.Items.Add(st, st.Abbreviation)
        Next
        dtStartDate.Value = Today
        dtEndDate.Value = Today
        ' The user list feeds only the optional per-user visit report on the Reports tab.
        LoadUserCombo()
        ' Clearing leaves _Visitor Nothing, so the Visits and Reports tabs stay blocked until a
        ' visitor is found.
        ClearVisitor()
        UltraTabControl1.SelectedTab = UltraTabControl1.Tabs("Account")
        ' ShowGroups is called directly so the task groups match the Account tab even if selecting
        ' it raises no change event.
        ShowGroups("Account")
    End Sub

    Private Sub LoadUserCombo()
        _UserList = New UserList
        ' Managers can pick any active user; everyone else sees only the active users of their own
        ' default facility.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
            _UserList.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
        Else
            _UserList.DBFind(UserList.DBFindEnum.ActiveByDefaultFacilityID, GlobalSettings.CurrentUser.DefaultFacilityID)
        End If
        cmbUsers.Items.Clear()
        For Each usr As User In _UserList
            cmbUsers.Items.Add(usr, usr.UserName)
        Next
    End Sub

    Private Sub ClearVisitor()
        ' _Visitor and _AddVisitorMode are reset together, so a later save needs either a new
        ' search or add mode.
        _Visitor = Nothing
        _AddVisitorMode = False
        lblAddNewVisitor.Visible = False
        txtFirstName.Text = ""
        txtMiddleName.Text = ""
        txtLastName.Text = ""
        txtSurname.Text = ""
        txtRepresenting.Text = ""
        txtDLNumber.Text = ""
        txtBarNumber.Text = ""
        chkIsAttorney.Checked = False
        ' An index of -1 leaves no state chosen, which ValidateVisitor rejects until the user
        ' picks one.
        cmbDLState.SelectedIndex = -1
        dtDLDateIssued.Value = Nothing
        dtDLDateExpire.Value = Nothing
        ' Emptying the visit list keeps visits from the previous visitor off the screen.
        UcVisitList1.Visitor = Nothing
    End Sub

    Private Sub ShowVisitor(ByVal Visitor As VisitationLogService.RemoteVisitor)
        _Visitor = Visitor
        _AddVisitorMode = False
        lblAddNewVisitor.Visible = False
        txtFirstName.Text = Visitor.FirstName
        txtMiddleName.Text = Visitor.MiddleName
        txtLastName.Text = Visitor.LastName
        txtSurname.Text = Visitor.SurName
        txtRepresenting.Text = Visitor.Representing
        txtDLNumber.Text = Visitor.DLNumber
        chkIsAttorney.Checked = Visitor.IsAttorney
        ' The bar number is shown only for attorneys; anyone else gets an empty box.
        txtBarNumber.Text = If(Visitor.IsAttorney, Visitor.BarNumber.ToString, "")
        ' FindIndex gives -1 when the visitor's DLState matches no loaded state, which clears the
        ' combo instead of failing.
        cmbDLState.SelectedIndex = Array.FindIndex(_States, Function(st) st.Abbreviation = Visitor.DLState)
        dtDLDateIssued.Value = Visitor.DLIssueDate
        dtDLDateExpire.Value = Visitor.DLExpireDate
        UcVisitList1.Visitor = Visitor
    End Sub

    ''' <summary>
    ''' A license number that finds no visitor starts a new one with that number.
    ''' </summary>
    Private Sub UcVisitorFind2_VisitorNotFound(ByVal SearchField As String) Handles UcVisitorFind2.VisitorNotFound
        ' Without EditVisitors, a miss only shows a message and the screen keeps whatever it
        ' showed before.
        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.EditVisitors) Then
            MsgBox("No visitor was found.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' ClearVisitor resets _AddVisitorMode to False, so add mode has to be set after it.
        ClearVisitor()
        _AddVisitorMode = True
        lblAddNewVisitor.Visible = True
        ' The finder reports a miss only after both its license and name searches fail, so this is
        ' the trimmed search text, which may have been a name.
        txtDLNumber.Text = SearchField
        txtFirstName.Focus()
    End Sub

    Private Sub UcVisitorFind2_AccountSelected(ByVal Visitor As VisitationLogService.RemoteVisitor, ByVal Committed As Boolean) Handles UcVisitorFind2.AccountSelected
        ' Uncommitted or empty selections are ignored, so browsing the drop-down list does not
        ' replace the shown visitor.
        If Committed AndAlso Visitor IsNot Nothing Then
            ShowVisitor(Visitor)
        End If
    End Sub

    ''' <summary>
    ''' Enter and GotFocus share this handler, so the label is highlighted whichever event arrives.
    ''' </summary>
    Private Sub UcVisitorFind2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcVisitorFind2.Enter, UcVisitorFind2.GotFocus
        LabelFocus(lblVisitorFind)
        lblHide.Visible = True
    End Sub

    Private Sub UcVisitorFind2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcVisitorFind2.Leave
        LabelUnFocus(lblVisitorFind)
        lblHide.Visible = False
    End Sub

    Private Function ValidateVisitor(ByRef Warnings As String) As Boolean
        Dim Valid As Boolean = True
        ' Old error icons are cleared first, so a field that is now valid loses its icon on this
        ' pass.
        EPError.SetError(txtLastName, "")
        EPError.SetError(txtDLNumber, "")
        EPError.SetError(cmbDLState, "")
        ' A missing first name or last name puts the icon on the last-name box alone.
        If txtFirstName.Text.Trim.Length = 0 OrElse txtLastName.Text.Trim.Length = 0 Then
            Valid = False
            EPError.SetError(txtLastName, "First and last name must be filled in.")
            ' Each failed rule adds one line, so the message box lists every problem at once.
            Warnings &= "First and last name must be filled in." & vbNewLine
        End If
        If txtDLNumber.Text.Trim.Length = 0 Then
            Valid = False
            EPError.SetError(txtDLNumber, "DL number must be filled in.")
            Warnings &= "DL number must be filled in." & vbNewLine
        End If
        If cmbDLState.SelectedIndex < 0 Then
            Valid = False
            EPError.SetError(cmbDLState, "DL state must be chosen.")
            Warnings &= "DL state must be chosen." & vbNewLine
        End If
        ' A missing or non-numeric bar number gives only a warning line, with no error icon.
        If chkIsAttorney.Checked AndAlso Not IsNumeric(txtBarNumber.Text) Then
            Valid = False
            Warnings &= "An attorney needs a numeric bar number." & vbNewLine
        End If
        Return Valid
    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Warnings As String = ""
        ' A save needs either add mode or a loaded visitor; with neither there is nothing to
        ' create or update.
        If Not _AddVisitorMode AndAlso _Visitor Is Nothing Then
            MsgBox("Select a visitor first.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not ValidateVisitor(Warnings) Then
            MessageBox.Show(Warnings, "Incomplete Visitor Details", MessageBoxButtons.OK)
            Exit Sub
        End If
        Try
            ' Add mode starts from a new record, while an update edits the record held in
            ' _Visitor, keeping fields such as its ID that this form does not show.
            Dim v As VisitationLogService.RemoteVisitor = If(_AddVisitorMode, New VisitationLogService.RemoteVisitor, _Visitor)
            With v
                .FirstName = txtFirstName.Text.Trim
                .MiddleName = txtMiddleName.Text.Trim
                .LastName = txtLastName.Text.Trim
                .SurName = txtSurname.Text.Trim
                .Representing = txtRepresenting.Text.Trim
                .IsAttorney = chkIsAttorney.Checked
                ' CInt is reached only after ValidateVisitor has accepted the bar number as
                ' numeric.
                .BarNumber = If(chkIsAttorney.Checked, CInt(txtBarNumber.Text), 0)
                .DLNumber = txtDLNumber.Text.Trim
                ' The selected index maps straight into _States, which relies on the matching
                ' order set up in Start.
                .DLState = _States(cmbDLState.SelectedIndex).Abbreviation
                ' An empty date picker is saved as the same fixed early date used for both license
                ' dates.
                .DLIssueDate = If(dtDLDateIssued.Value Is Nothing, New Date(1900, 1, 1), CDate(dtDLDateIssued.Value))
                .DLExpireDate = If(dtDLDateExpire.Value Is Nothing, New Date(1900, 1, 1), CDate(dtDLDateExpire.Value))
                .FacilityID = GlobalSettings.CurrentFacility.FacilityID
                ' Facility and user are taken from the current session on every save, so an update
                ' records whoever saved last.
                .UserID = CInt(GlobalSettings.CurrentUser.UserID)
                .DateUpdated = DateTime.Now
                ' DateAdded is written only on create, which keeps the original value on updates.
                If _AddVisitorMode Then .DateAdded = DateTime.Now
            End With
            Dim Response As VisitationLogService.wsSaveRemoteTransactionResponse
            If _AddVisitorMode Then
                Response = _WS.CreateVisitor(Token, SiteCode, v, Creds())
            Else
                Response = _WS.UpdateVisitor(Token, SiteCode, v, Creds())
            End If
            ' Only Success changes the screen; a duplicate or any other result leaves add mode and
            ' the typed fields in place so the user can correct them.
            Select Case Response.ResultCode
                Case VisitationLogService.ResultCodes.Success
                    MsgBox("The visitor was successfully saved.")
                    If _AddVisitorMode Then
                        ' The new visitor is read back for its VisitorID.
                        UcVisitorFind2.FindVisitor(v.DLNumber, True)
                    Else
                        ' After an update the finder is reset to hold just this visitor, and
                        ' ShowVisitor redisplays it and leaves add mode.
                        UcVisitorFind2.SetVisitor(v)
                        ShowVisitor(v)
                    End If
                Case VisitationLogService.ResultCodes.DuplicateRecord
                    MsgBox("This visitor already exists.")
                Case Else
                    MsgBox("There was an error saving the visitor.  " & Response.Message)
            End Select
        Catch ex As Exception
            ' Any exception from the service or a conversion is shown as a message, and the screen
            ' state stays as it was.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub chkIsAttorney_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsAttorney.CheckedChanged
        ' Unchecking also empties the bar number, so a non-attorney is never saved with one.
        txtBarNumber.Enabled = chkIsAttorney.Checked
        If Not chkIsAttorney.Checked Then txtBarNumber.Text = ""
    End Sub

    Private Sub CloseScreen()
        ' The parent form must be Form1, whose DisplayStack owns this screen.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click, picClose.Click
        CloseScreen()
    End Sub

    Private Sub CmdClose_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Enter
        ' Both error providers are cleared when Close gets focus, so validation icons do not
        ' linger.
        EPError.Clear()
        EPWarning.Clear()
    End Sub

    Private Sub UltraTabControl1_ActiveTabChanging(ByVal sender As Object, ByVal e As ActiveTabChangingEventArgs) Handles UltraTabControl1.ActiveTabChanging
        ' Only the Account tab opens without a loaded visitor; other tabs are cancelled with a
        ' message.
        If e.Tab.Key <> "Account" AndAlso _Visitor Is Nothing Then
            e.Cancel = True
            MsgBox("Select a visitor first.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub UltraTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged
        ShowGroups(e.Tab.Key)
    End Sub

    ''' <summary>
    ''' Each tab shows its own task group of the explorer bar.
    ''' </summary>
    Private Sub ShowGroups(ByVal TabKey As String)
        ' Each group is visible only for its own tab key; a key matching none of the three hides
        ' them all.
        UltraExplorerBar1.Groups("VisitorTasks").Visible = (TabKey = "Account")
        UltraExplorerBar1.Groups("VisitReport").Visible = (TabKey = "Visits")
        UltraExplorerBar1.Groups("ReportTasks").Visible = (TabKey = "Reports")
    End Sub

    Private Sub UltraExplorerBar1_GroupExpanded(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) Handles UltraExplorerBar1.GroupExpanded
        For Each g As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup In UltraExplorerBar1.Groups
            ' Expanding one group collapses every other group, so at most one stays open.
            If g.Key <> e.Group.Key Then g.Expanded = False
        Next
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            ' The visitor check comes first, then the user's rights, then the per-visit check in
            ' the Else branch.
            If _Visitor Is Nothing Then
                MsgBox("Select a visitor first.", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim Visit As VisitationLogService.RemoteVisits = UcVisitList1.SelectedVisit
            If Not IsAllowed(e.Item.Key) Then
                MsgBox("You do not have the rights to do this.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Select Case e.Item.Key
                Case "AddVisit"
                    Dim frm As New frmAddVisit
                    frm.Visitor = _Visitor
                    frm.ShowDialog()
                    ' The visit list is reloaded once the dialog closes, whatever the user did in
                    ' it.
                    UcVisitList1.LoadVisits()
                Case "AddInmateVisit"
                    Dim frm As New frmAddInmateVisit
                    frm.VisitMode = frmAddInmateVisit.AddVisitMode.NewVisit
                    frm.Visitor = _Visitor
                    frm.ShowDialog()
                    UcVisitList1.LoadVisits()
                Case "ReportView"
                    RunReports(ViewPrintEnum.View)
                Case "ReportPrint"
                    RunReports(ViewPrintEnum.Print)
                Case Else
                    ' Every remaining key works on a visit, so a visit selected in UcVisitList1 is
                    ' required.
                    If Visit Is Nothing Then
                        MsgBox("Select a visit first.", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    Select Case e.Item.Key
                        Case "VisitView"
                            RunVisitReport(ViewPrintEnum.View, _Visitor, Visit)
                        Case "VisitPrint"
                            RunVisitReport(ViewPrintEnum.Print, _Visitor, Visit)
                        Case "VisitVoid"
                            Dim Main As Form1 = CType(Me.ParentForm, Form1)
                            Main._ucFixVisits = CType(Main.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.FixVisits, False), ucFixVisits)
                            Main._ucFixVisits.Visitor = _Visitor
                            Main._ucFixVisits.Visit = Visit
                            ' Removing before adding keeps LoadVisits from being attached twice
                            ' when the fix-visits screen is opened again.
                            RemoveHandler Main._ucFixVisits.VisitFixed, AddressOf UcVisitList1.LoadVisits
                            AddHandler Main._ucFixVisits.VisitFixed, AddressOf UcVisitList1.LoadVisits
                            Main._ucFixVisits.Start()
                        Case "SignOutVisit"
                            ' _frmSignOut is kept in a field so its VisitSaved event reaches
                            ' _frmSignOut_VisitSaved and refreshes the list.
                            _frmSignOut = New frmSignOutVisit
                            _frmSignOut.Visitor = _Visitor
                            _frmSignOut.Visit = Visit
                            _frmSignOut.ShowDialog()
                        Case "AddInmates"
                            Dim frm As New frmAddInmateVisit
                            frm.VisitMode = frmAddInmateVisit.AddVisitMode.AddInmate
                            frm.Visitor = _Visitor
                            frm.Visit = Visit
                            frm.ShowDialog()
                        Case "RemoveInmates"
                            Dim frm As New frmRemoveInmateVisit
                            frm.Visitor = _Visitor
                            frm.Visit = Visit
                            frm.ShowDialog()
                    End Select
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The user rights of the visitation section that each task needs.
    ''' </summary>
    Private Function IsAllowed(ByVal Key As String) As Boolean
        ' Keys not listed, such as VisitView and VisitPrint, fall through to the ViewVisits right.
        Select Case Key
            Case "AddVisit", "AddInmateVisit"
                Return GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CreateVisits)
            Case "VisitVoid"
                Return GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.VoidVisits)
            Case "SignOutVisit"
                Return GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.EnterVisitSignOutTime)
            Case "AddInmates", "RemoveInmates"
                Return GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ModifyInmatesOnVisit)
            Case "ReportView", "ReportPrint"
                Return GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ViewVisitReports)
            Case Else
                Return GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ViewVisits)
        End Select
    End Function

    Private Sub _frmSignOut_VisitSaved() Handles _frmSignOut.VisitSaved
        UcVisitList1.LoadVisits()
    End Sub

    Private Sub UcVisitList1_SelectionChanged() Handles UcVisitList1.SelectionChanged
        Dim HasVisit As Boolean = UcVisitList1.SelectedVisit IsNot Nothing
        ' These six keys must exist in the VisitReport group; they are visible only while a visit
        ' is selected.
        For Each Key As String In New String() {"VisitView", "VisitPrint", "VisitVoid", "SignOutVisit", "AddInmates", "RemoveInmates"}
            UltraExplorerBar1.Groups("VisitReport").Items(Key).Visible = HasVisit
        Next
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        ' The time of day is dropped from the start date, so the period begins at midnight; the
        ' end date goes through MaxDayDate.
        Dim StartDate As Date = CDate(dtStartDate.Value).Date
        Dim EndDate As Date = MaxDayDate(CDate(dtEndDate.Value))
        ' The per-user report needs a user from cmbUsers; without one nothing runs.
        If chkVisitsByUser.Checked Then
            If cmbUsers.SelectedItem Is Nothing Then
                MsgBox("Please select a user first.", MsgBoxStyle.Exclamation, "No User")
                Exit Sub
            End If
            RunVisitsByVisitorAndUserReport(Destination, _Visitor, CType(cmbUsers.SelectedItem.DataValue, User), StartDate, EndDate)
        Else
            RunVisitsByVisitorReport(Destination, _Visitor, StartDate, EndDate)
        End If
    End Sub

    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub lblAllDates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAllDates.Click
        ' The label names what the next click does: "All Dates" moves the start date back to the
        ' fixed early date, and "Today" restores it. The end date is left alone.
        If lblAllDates.Text = "All Dates" Then
            dtStartDate.Value = New Date(1900, 1, 1)
            lblAllDates.Text = "Today"
        Else
            dtStartDate.Value = Today
            lblAllDates.Text = "All Dates"
        End If
    End Sub

    ''' <summary>
    ''' lblName serves the four name boxes: each shows its own caption while it has the focus.
    ''' </summary>
    Private Sub NameField_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.Enter, txtMiddleName.Enter, txtLastName.Enter, txtSurname.Enter
        ' Any sender that is not one of the first three boxes is txtSurname, which gets the
        ' "Suffix:" caption.
        If sender Is txtFirstName Then
            lblName.Text = "First Name:"
        ElseIf sender Is txtMiddleName Then
            lblName.Text = "Middle Name:"
        ElseIf sender Is txtLastName Then
            lblName.Text = "Last Name:"
        Else
            lblName.Text = "Suffix:"
        End If
        LabelFocus(lblName)
    End Sub

    Private Sub NameField_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.Leave, txtMiddleName.Leave, txtLastName.Leave, txtSurname.Leave
        ' On leaving, the shared label returns to its general caption.
        lblName.Text = "Name:"
        LabelUnFocus(lblName)
    End Sub

    ''' <summary>
    ''' Each remaining box highlights its own label only while it has the focus.
    ''' </summary>
    Private Sub txtRepresenting_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRepresenting.Enter
        LabelFocus(lblRepresenting)
    End Sub
    Private Sub txtRepresenting_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRepresenting.Leave
        LabelUnFocus(lblRepresenting)
    End Sub
    Private Sub txtDLNumber_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLNumber.Enter
        LabelFocus(lblDLN)
    End Sub
    Private Sub txtDLNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLNumber.Leave
        LabelUnFocus(lblDLN)
    End Sub
    Private Sub cmbDLState_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDLState.Enter
        LabelFocus(lblDLState)
    End Sub
    Private Sub cmbDLState_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDLState.Leave
        LabelUnFocus(lblDLState)
    End Sub
    Private Sub txtBarNumber_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarNumber.Enter
        LabelFocus(lblBarNumber)
    End Sub
    Private Sub txtBarNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarNumber.Leave
        LabelUnFocus(lblBarNumber)
    End Sub
    Private Sub dtDLDateIssued_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDLDateIssued.Enter
        LabelFocus(lblDLDateIssued)
    End Sub
    Private Sub dtDLDateIssued_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDLDateIssued.Leave
        LabelUnFocus(lblDLDateIssued)
    End Sub
    Private Sub dtDLDateExpire_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDLDateExpire.Enter
        LabelFocus(lblDLDateExpires)
    End Sub
    Private Sub dtDLDateExpire_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDLDateExpire.Leave
        LabelUnFocus(lblDLDateExpires)
    End Sub

End Class
