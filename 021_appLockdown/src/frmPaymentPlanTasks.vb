' Lets a user manage one resident's payment plans. LoadPaymentPlanCombo reads the resident's
' plans, labels each one by its active and confirmed flags, and preselects an active plan when
' there is one. Selecting a plan sets a display mode. UpdateDisplay then shows, hides and moves
' the action buttons and shrinks the form, working from the positions SaveDefaultLocations saved
' at load. The action buttons work on the selected plan through plan methods or child dialogs and
' then reload the combo; reactivation and deactivation first need a non-blank reason from
' ShowCommentBox.
Imports System.Drawing

Public Class frmPaymentPlanTasks

#Region " Windows Form Designer generated code "


    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#End Region

#Region " Private Enumerations "
    ''' <summary>
    ''' Specifies the mode that is used to filter payment plans in the combo box.
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum PlanFilter
        Current
        All
    End Enum

    ''' <summary>
    ''' Chooses the verb, "reactivating" or "deactivating", that ShowCommentBox puts into its
    ''' prompt; any other value makes it throw.
    ''' </summary>
    Private Enum ActionMode
        Reactivate
        Deactivate
    End Enum

    ''' <summary>
    ''' Layout state for UpdateDisplay, set by the selection handler from the selected plan's
    ''' IsActive and IsConfirmed flags; Unspecified means no plan is selected.
    ''' </summary>
    Private Enum DisplayMode
        Unspecified
        Inactive
        Closed
        Active
        Confirmed
    End Enum
#End Region

#Region " Private Structures "
    ''' <summary>
    ''' Holds a control's saved coordinates as strings; VB converts them back to numbers implicitly
    ''' in the Point constructors and the height arithmetic that use them.
    ''' </summary>
    Private Structure LocationPoints
        Public X As String
        Public Y As String
    End Structure

#End Region

#Region " Private Variables "
    Private _Resident As libLockdown.FinancialEntity
    ''' <summary>
    ''' The resident's active plan as last read by Load or LoadPaymentPlanCombo; deactivation sets
    ''' it to Nothing, and reactivation, the filter toggle and confirmation all branch on it.
    ''' </summary>
    Private _CurrentActivePlan As libLockdown.PaymentPlan
    Private _PaymentPlans As New libLockdown.PaymentPlanList
    Private _SelectedPlan As libLockdown.PaymentPlan
    ''' <summary>
    ''' LoadPaymentPlanCombo can flip this to All itself when the Current view comes back empty.
    ''' </summary>
    Private _FilterMode As PlanFilter = PlanFilter.Current
    ''' <summary>
    ''' This height and the positions below are saved once by SaveDefaultLocations and are the
    ''' baseline UpdateDisplay restores before applying each mode's layout.
    ''' </summary>
    Private _DefaultHeight As Integer
    Private _PlansCombo As New LocationPoints
    Private _PlansPic As New LocationPoints
    Private _NewButton As New LocationPoints
    Private _ViewButton As New LocationPoints
    Private _EditButton As New LocationPoints
    Private _CommentButton As New LocationPoints
    Private _ConfirmButton As New LocationPoints
    Private _ReactivateButton As New LocationPoints
    Private _DeactivateButton As New LocationPoints
    Private _DisplayMode As DisplayMode = DisplayMode.Unspecified
    ''' <summary>
    ''' The mode applied by the last UpdateDisplay call, so the layout is rebuilt only when the mode
    ''' changes.
    ''' </summary>
    Private _PrevDisplayMode As DisplayMode = DisplayMode.Unspecified
#End Region

#Region " Properties "
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load and LoadPaymentPlanCombo read
    ''' EntityID and the active plan from it without a Nothing check.
    ''' </summary>
    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As libLockdown.FinancialEntity)
            _Resident = value
        End Set
    End Property


#End Region

#Region " Form Events "

    ''' <summary>
    ''' Re-reads the resident's plans and rebuilds the combo; every handler that changes a plan
    ''' calls it so the list matches the stored data.
    ''' </summary>
    Private Sub LoadPaymentPlanCombo()
        ' Both filter modes run the same lookup by entity ID; the result is then given an empty
        ' filter, sorted by PaymentPlanID ascending and limited to current rows.
        If _FilterMode = PlanFilter.Current Then
            _PaymentPlans.DBFind(True, libLockdown.PaymentPlanList.DBFindEnum.ByEntityID, _Resident.EntityID)
        ElseIf _FilterMode = PlanFilter.All Then
            _PaymentPlans.DBFind(True, libLockdown.PaymentPlanList.DBFindEnum.ByEntityID, _Resident.EntityID)
        End If
        _PaymentPlans.ActivateFilter("", "PaymentPlanID ASC", System.Data.DataViewRowState.CurrentRows)
        ' An empty Current view switches the form to All and queries again, so a later toggle
        ' starts from All.
        If _FilterMode = PlanFilter.Current AndAlso _PaymentPlans.Count = 0 Then
            _FilterMode = PlanFilter.All
            _PaymentPlans.DBFind(True, libLockdown.PaymentPlanList.DBFindEnum.ByEntityID, _Resident.EntityID)
        End If

        ' Refreshed on every reload so the confirm and reactivate handlers compare against the
        ' plan that is active now.
        _CurrentActivePlan = _Resident.GetActivePaymentPlan

        cmbPaymentPlans.Items.Clear()
        Dim i As Infragistics.Win.ValueListItem
        Dim v As Integer
        Dim SelectPos As Integer = 0
        For Each p As libLockdown.PaymentPlan In _PaymentPlans
            i = New Infragistics.Win.ValueListItem
            i.DataValue = p
            Dim t As String = ""
            ' The prefix follows the same mapping the selection handler uses: active and confirmed
            ' is Confirmed, active only is Active, confirmed only is Closed, neither is Inactive.
            If p.IsActive Then
                If p.IsConfirmed Then
                    t = "Confirmed: "
                Else
                    t = "Active: "
                End If
            Else
                If p.IsConfirmed Then
                    t = "Closed: "
                Else
                    t = "Inactive: "
                End If
            End If
            ' For example, an active unconfirmed plan 12 due on day 15 reads "Active: #12 ", then
            ' the MoneyFormat amount, " due every 15" and the suffix GetNumberSuffix returns for
            ' 15.
            t = t & "#" & p.PaymentPlanID & " " & modGeneral.MoneyFormat(p.PaymentAmount) & " due every " & p.DayDue & modGeneral.GetNumberSuffix(p.DayDue)
            i.DisplayText = t
            cmbPaymentPlans.Items.Add(i)

            ' SelectPos ends on the last active plan in sort order, or stays at the first item
            ' when none is active; v counts the items added.
            If p.IsActive Then
                SelectPos = v
            End If
            v = v + 1
        Next

        ' Skipped when no plans were found, which leaves nothing selected; when the selection does
        ' change, the SelectionChanged handler sets _SelectedPlan and the layout.
        If v > 0 Then cmbPaymentPlans.SelectedIndex = SelectPos

    End Sub


    Private Sub frmPaymentPlanTasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filter and mode state are reset on each load so the form starts from the Current view
        ' with no layout applied.
        _FilterMode = PlanFilter.Current
        _CurrentActivePlan = _Resident.GetActivePaymentPlan
        _DisplayMode = DisplayMode.Unspecified
        _PrevDisplayMode = DisplayMode.Unspecified
        ' Must run before the combo is loaded, because a selection change calls UpdateDisplay,
        ' which restores positions from these saved values.
        SaveDefaultLocations()

        LoadPaymentPlanCombo()

        ' Covers the case where no plan got selected: Unspecified always rebuilds, hiding every
        ' plan button except New.
        UpdateDisplay()

        cmbPaymentPlans.Focus()

    End Sub

    ''' <summary>
    ''' Maps the selected plan's two flags onto a display mode; an empty selection clears
    ''' _SelectedPlan and falls back to Unspecified.
    ''' </summary>
    Private Sub cmbPaymentPlans_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPaymentPlans.SelectionChanged


        If cmbPaymentPlans.SelectedIndex >= 0 Then
            _SelectedPlan = cmbPaymentPlans.SelectedItem.DataValue
            If _SelectedPlan.IsActive AndAlso _SelectedPlan.IsConfirmed Then
                _DisplayMode = DisplayMode.Confirmed
            ElseIf _SelectedPlan.IsActive AndAlso Not _SelectedPlan.IsConfirmed Then
                _DisplayMode = DisplayMode.Active
            ElseIf Not _SelectedPlan.IsActive AndAlso _SelectedPlan.IsConfirmed Then
                _DisplayMode = DisplayMode.Closed
            ElseIf Not _SelectedPlan.IsActive AndAlso Not _SelectedPlan.IsConfirmed Then
                _DisplayMode = DisplayMode.Inactive
            End If

        Else
            _SelectedPlan = Nothing
            _DisplayMode = DisplayMode.Unspecified
        End If

        UpdateDisplay()
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim r As System.Windows.Forms.DialogResult

        ' The agreement form is disposed explicitly because a form shown with ShowDialog is only
        ' hidden when it closes; the list reloads only when the dialog returns OK.
        Dim f As New frmPlanAgreement
        f.Resident = _Resident
        r = f.ShowDialog(Me)
        f.Dispose()

        If r = Windows.Forms.DialogResult.OK Then
            LoadPaymentPlanCombo()
        End If
    End Sub

    Private Sub cmdReactivatePlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReactivatePlan.Click
        If Not cmbPaymentPlans.SelectedItem Is Nothing Then
            Dim t As String = ""
            Dim d As Boolean = False

            ' A blank result means the user cancelled in ShowCommentBox, so nothing is changed.
            t = ShowCommentBox(ActionMode.Reactivate)

            If t.Trim.Length < 1 Then
                Exit Sub
            End If
            ' When another plan is active, the user must agree to have every plan of the resident
            ' deactivated first with the same reason; answering No leaves all plans as they were.
            If Not _CurrentActivePlan Is Nothing Then
                Dim d1 As MsgBoxResult = MsgBox("There is currently an active payment plan on this inmate's account.  If you continue, we will deactivate that plan and reactivate this one for you. The resident will have to re-sign the agreement form. Would you like to continue?", MsgBoxStyle.YesNo)
                If d1 = MsgBoxResult.Yes Then
                    Dim p As New libLockdown.PaymentPlanList
                    p.DBFind(True, libLockdown.PaymentPlanList.DBFindEnum.ByEntityID, _Resident.EntityID)
                    ' A fresh list is read so the deactivation covers all of the resident's plans,
                    ' not only those in the combo's current view.
                    For Each d2 As libLockdown.PaymentPlan In p
                        d2.DeactivatePlan(t)
                    Next
                    d = True
                Else 'Cancel the whole operation here.
                    Exit Sub
                End If
            End If

            ' d tells ReactivatePlan whether the deactivation pass above ran.
            _SelectedPlan.ReactivatePlan(t, d)

            LoadPaymentPlanCombo()

            ' The check uses the plan object held before the reload; if reactivation left it
            ' active, the agreement report is printed with the inmate and employer contacts found
            ' by ID.
            If _SelectedPlan.IsActive Then
                'Build a quick report here.
                Dim r As New libLockdown.ContactList
                Dim imate As libLockdown.Contact
                Dim m As New libLockdown.ContactList
                Dim employr As libLockdown.Contact

                r.DBFind(libLockdown.ContactList.DBFindEnum.ByID, _SelectedPlan.InmateContactID)
                imate = r.Item(0)
                m.DBFind(libLockdown.ContactList.DBFindEnum.ByID, _SelectedPlan.EmployerContactID)
                employr = m.Item(0)

                RunPaymentAgreementReport(modPrinting.ViewPrintEnum.Print, _Resident, imate, employr, _SelectedPlan)

            End If

        End If

    End Sub

    ''' <summary>
    ''' A contact that is not found stays Nothing and is passed to the report that way; the form
    ''' closes once the report has run.
    ''' </summary>
    Private Sub cmdViewPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewPlan.Click
        If Not cmbPaymentPlans.SelectedItem Is Nothing Then
            Dim rI As New libLockdown.ContactList
            Dim Imate As libLockdown.Contact
            Dim rE As New libLockdown.ContactList
            Dim Employer As libLockdown.Contact
            Dim rR As New libLockdown.ContactList
            Dim agreemntConnct As libLockdown.Contact
            rI.DBFind(libLockdown.ContactList.DBFindEnum.ByID, _SelectedPlan.InmateContactID)
            If rI.Count > 0 Then Imate = rI.Item(0)
            rE.DBFind(libLockdown.ContactList.DBFindEnum.ByID, _SelectedPlan.EmployerContactID)
            If rE.Count > 0 Then Employer = rE.Item(0)

            ' The authorized contact is looked up only when the PaymentPlanRTFAgreementForm user
            ' option is on; otherwise agreemntConnct stays Nothing and the call with the trailing
            ' True is used.
            If libLockdown.Globals.GlobalSettings.UserOptions.PaymentPlanRTFAgreementForm("") Then
                rR.DBFind(libLockdown.ContactList.DBFindEnum.ByEntityIDAndType, _Resident.EntityID, libLockdown.Contact.ContactType.AuthorizedContact)
                If rR.Count > 0 Then agreemntConnct = rR.Item(0)
            End If

            If Not agreemntConnct Is Nothing Then
                RunPaymentAgreementReport(modPrinting.ViewPrintEnum.View, _Resident, Imate, Employer, _SelectedPlan, agreemntConnct)
            Else
                RunPaymentAgreementReport(modPrinting.ViewPrintEnum.View, _Resident, Imate, Employer, _SelectedPlan, agreemntConnct, True)
            End If

            Me.Close()

        End If
    End Sub

    Private Sub cmdEditPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditPlan.Click
        If Not cmbPaymentPlans.SelectedItem Is Nothing Then
            ' Editing is limited to plans in the Active display mode; it reuses the agreement form
            ' from New, this time with the plan passed in.
            If _SelectedPlan.IsActive AndAlso Not _SelectedPlan.IsConfirmed Then
                Dim r As System.Windows.Forms.DialogResult

                Dim f As New frmPlanAgreement
                f.Resident = _Resident
                f.PaymentPlan = _SelectedPlan
                r = f.ShowDialog(Me)
                f.Dispose()

                If r = Windows.Forms.DialogResult.OK Then
                    LoadPaymentPlanCombo()
                End If
            Else
                MsgBox("You can only edit active payment plans that have not been signed by the resident.  If you want to edit this plan, you must first reactivate it.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub cmdDeactivatePlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeactivatePlan.Click
        If Not cmbPaymentPlans.SelectedItem Is Nothing Then
            ' Nothing happens for an inactive plan. The user confirms first and then gives a
            ' reason; a blank reason stops before any change.
            If _SelectedPlan.IsActive Then
                Dim R As MsgBoxResult = MsgBox("This will deactivate the current payment plan on the resident's account.  Would you like to continue?", MsgBoxStyle.YesNo, "Deactivate Plan")
                If R = MsgBoxResult.Yes Then
                    Dim t As String = ""

                    t = ShowCommentBox(ActionMode.Deactivate)

                    If t.Trim.Length < 1 Then
                        Exit Sub
                    End If
                    _SelectedPlan.DeactivatePlan(t)
                    LoadPaymentPlanCombo()
                    ' Set after the reload, which re-reads the active plan, so the form treats the
                    ' resident as having no active plan until the combo is next reloaded.
                    _CurrentActivePlan = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loops until a non-blank reason is entered or the user confirms cancelling with Yes; the
    ''' second and later prompts use the "invalid" wording. Returns the trimmed reason, or an empty
    ''' string on cancel, which callers treat as abort.
    ''' </summary>
    Private Function ShowCommentBox(ByVal Action As ActionMode) As String
        Dim t As String = ""

        Dim d As Boolean = False
        Dim p As Integer = 0
        Dim aM As String = ""
        Select Case Action
            Case ActionMode.Reactivate
                aM = "reactivating"
            Case ActionMode.Deactivate
                aM = "deactivating"
            Case Else
                Throw New Exception("Unrecognized ActionMode")
        End Select

        ' Trace: OK with "   " gives t = "" and asks again; Cancel then No also loops, because t
        ' is still empty; Cancel then Yes leaves the loop with t = "".
        While d = False
            Dim x As New frmGetInfo
            Dim msg As String = ""
            If p = 0 Then
                msg = "Enter the reason you are " & aM & " the payment plan."
            Else
                msg = "The reason you entered is invalid, please enter the reason you are " & aM & " the payment plan."
            End If
            x.ShowDialog(msg, "Comment Required", frmGetInfo.DataType.Text)
            If x.DialogResult = System.Windows.Forms.DialogResult.OK Then
                t = CStr(x.UserInput).Trim
            Else
                Dim r As MsgBoxResult = MsgBox("This will cancel the changes you have made, would you like to continue?", MsgBoxStyle.YesNoCancel)
                If r = MsgBoxResult.Yes Then
                    Exit While
                End If
            End If
            If t.Trim.Length < 1 Then
                d = False
            Else
                d = True
            End If
            p = p + 1
        End While

        Return t

    End Function

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub picSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSearch.Click
        ' The filter can be toggled only while the resident has an active plan; each click flips
        ' it, tells the user the new mode and reloads.
        If Not _CurrentActivePlan Is Nothing Then
            If _FilterMode = PlanFilter.Current Then
                _FilterMode = PlanFilter.All
                MsgBox("Showing all payment plans for the resident.", MsgBoxStyle.OkOnly)
            Else
                _FilterMode = PlanFilter.Current
                MsgBox("Showing only the current payment plan for the resident.", MsgBoxStyle.OkOnly)
            End If

            LoadPaymentPlanCombo()
        End If
    End Sub

    Private Sub cmdComments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdComments.Click
        Dim R As System.Windows.Forms.DialogResult

        ' The same frmGetInfo instance is reused on each pass, with an empty prompt and the stored
        ' comment as its text.
        If Not cmbPaymentPlans.SelectedItem Is Nothing Then
            Dim u As New frmGetInfo
            Dim t As String = ""
            Dim x As String = ""
            Dim b As Boolean = False
            While b = False 'Until the user cancels this processes, there will always be comments.

                t = ""

                ' Reset from the stored comment on every pass, so text typed before a cancel that
                ' was answered with No is gone when the dialog reopens.
                u.DisplayText = _SelectedPlan.Comment

                u.ShowDialog(t, "View/Edit Comments", frmGetInfo.DataType.MultiLineText)

                R = u.DialogResult


                If R = Windows.Forms.DialogResult.OK Then
                    'Add the note into the DB and refresh the form data...

                    x = CStr(u.UserInput).Trim

                    ' The comment is written only when the trimmed input differs from the stored
                    ' one; the list reloads after OK either way.
                    If x.Trim <> _SelectedPlan.Comment Then
                        _SelectedPlan.UpdateComment(x, False)
                    End If


                    LoadPaymentPlanCombo()
                    b = True
                Else
                    Dim y As MsgBoxResult

                    y = MsgBox("This will cancel the changes you have made, are you sure?", MsgBoxStyle.YesNoCancel)
                    If y = MsgBoxResult.Yes Then
                        b = True
                        Exit Sub
                    Else
                        b = False
                    End If
                End If

            End While
        End If
    End Sub

    Private Sub cmdConfirmPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirmPlan.Click
        If Not cmbPaymentPlans.SelectedItem Is Nothing Then
            ' Only the resident's current active plan can be confirmed. An unconfirmed plan is
            ' confirmed with False and the list reloads; a confirmed plan whose AgreementFormGUID
            ' is still Guid.Empty is confirmed again with True, without a reload.
            If _SelectedPlan.PaymentPlanID = _CurrentActivePlan.PaymentPlanID Then
                If Not _SelectedPlan.IsConfirmed Then
                    _SelectedPlan.ConfirmPlan(False)
                    LoadPaymentPlanCombo()
                ElseIf _SelectedPlan.IsConfirmed AndAlso _SelectedPlan.AgreementFormGUID.Equals(Guid.Empty) Then
                    _SelectedPlan.ConfirmPlan(True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the form's starting height and button positions; UpdateDisplay computes every mode's
    ''' layout from these, so this must run before the first UpdateDisplay.
    ''' </summary>
    Private Sub SaveDefaultLocations()
        _DefaultHeight = Me.Height
        _PlansCombo.X = cmbPaymentPlans.Location.X
        _PlansCombo.Y = cmbPaymentPlans.Location.Y
        _PlansPic.X = picSearch.Location.X
        _PlansPic.Y = picSearch.Location.Y
        _NewButton.X = cmdNew.Location.X
        _NewButton.Y = cmdNew.Location.Y
        _ViewButton.X = cmdViewPlan.Location.X
        _ViewButton.Y = cmdViewPlan.Location.Y
        _EditButton.X = cmdEditPlan.Location.X
        _EditButton.Y = cmdEditPlan.Location.Y
        _CommentButton.X = cmdComments.Location.X
        _CommentButton.Y = cmdComments.Location.Y
        _ConfirmButton.X = cmdConfirmPlan.Location.X
        _ConfirmButton.Y = cmdConfirmPlan.Location.Y
        _ReactivateButton.X = cmdReactivatePlan.Location.X
        _ReactivateButton.Y = cmdReactivatePlan.Location.Y
        _DeactivateButton.X = cmdDeactivatePlan.Location.X
        _DeactivateButton.Y = cmdDeactivatePlan.Location.Y

    End Sub

    ''' <summary>
    ''' Puts every control back at its saved place, so each mode starts from the same baseline and
    ''' not from the previous mode's moves.
    ''' </summary>
    Private Sub LoadDefaultDisplay()
        Me.Height = _DefaultHeight
        cmbPaymentPlans.Location = New Point(_PlansCombo.X, _PlansCombo.Y)
        picSearch.Location = New Point(_PlansPic.X, _PlansPic.Y)
        cmdNew.Location = New Point(_NewButton.X, _NewButton.Y)
        cmdViewPlan.Location = New Point(_ViewButton.X, _ViewButton.Y)
        cmdEditPlan.Location = New Point(_EditButton.X, _EditButton.Y)
        cmdComments.Location = New Point(_CommentButton.X, _CommentButton.Y)
        cmdConfirmPlan.Location = New Point(_ConfirmButton.X, _ConfirmButton.Y)
        cmdReactivatePlan.Location = New Point(_ReactivateButton.X, _ReactivateButton.Y)
        cmdDeactivatePlan.Location = New Point(_DeactivateButton.X, _DeactivateButton.Y)
    End Sub

    Private Sub UpdateDisplay()
        ' The layout is rebuilt only when the mode changes, and on every call for Unspecified; the
        ' current mode is recorded as the previous one at the end in all cases.
        If _DisplayMode <> _PrevDisplayMode OrElse _DisplayMode = DisplayMode.Unspecified Then

            cmdNew.Visible = True
            cmdViewPlan.Visible = True
            cmdEditPlan.Visible = True
            cmdComments.Visible = True
            cmdConfirmPlan.Visible = True
            cmdReactivatePlan.Visible = True
            cmdDeactivatePlan.Visible = True
            LoadDefaultDisplay()

            Select Case _DisplayMode
                Case DisplayMode.Unspecified
                    ' Each mode shortens the form by the vertical gap between the Deactivate row
                    ' and the lowest row it still uses; e.g. a height of 320 with Comments at Y
                    ' 140 and Deactivate at Y 200 gives 260.
                    Me.Height = _DefaultHeight - (_DeactivateButton.Y - _CommentButton.Y)
                    cmdViewPlan.Visible = False
                    cmdEditPlan.Visible = False
                    cmdComments.Visible = False
                    cmdConfirmPlan.Visible = False
                    cmdReactivatePlan.Visible = False
                    cmdDeactivatePlan.Visible = False
                Case DisplayMode.Inactive
                    ' Reactivate moves up into the Confirm row, taking the place of the hidden
                    ' Confirm button.
                    Me.Height = _DefaultHeight - (_DeactivateButton.Y - _ConfirmButton.Y)
                    cmdReactivatePlan.Location = New Point(_ReactivateButton.X, _ConfirmButton.Y)
                    cmdConfirmPlan.Visible = False
                    cmdDeactivatePlan.Visible = False
                Case DisplayMode.Closed
                    Me.Height = _DefaultHeight - (_DeactivateButton.Y - _CommentButton.Y)
                    cmdEditPlan.Visible = False
                    cmdConfirmPlan.Visible = False
                    cmdDeactivatePlan.Visible = False
                Case DisplayMode.Active
                    ' Deactivate moves into the row of the hidden Reactivate button.
                    Me.Height = _DefaultHeight - (_DeactivateButton.Y - _ReactivateButton.Y)
                    cmdConfirmPlan.Location = New Point(_ConfirmButton.X, _ConfirmButton.Y)
                    cmdDeactivatePlan.Location = New Point(_DeactivateButton.X, _ReactivateButton.Y)
                    cmdReactivatePlan.Visible = False
                Case DisplayMode.Confirmed
                    Me.Height = _DefaultHeight - (_DeactivateButton.Y - _CommentButton.Y)
                    ' Comments moves up to the Edit row and Deactivate to the Comments row,
                    ' filling the gap left by the hidden Edit button.
                    cmdDeactivatePlan.Location = New Point(_DeactivateButton.X, _CommentButton.Y)
                    cmdComments.Location = New Point(_CommentButton.X, _EditButton.Y)
                    cmdReactivatePlan.Visible = False
                    cmdConfirmPlan.Visible = False
                    cmdEditPlan.Visible = False
                Case Else
                    Throw New Exception("Unknown Display Mode")
            End Select

            ' Applied after the mode layout, so for users without the ScheduledPayments right
            ' Reactivate stays hidden in every mode.
            If Not libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.ScheduledPayments) Then
                cmdReactivatePlan.Visible = False
            End If

        End If
        _PrevDisplayMode = _DisplayMode
    End Sub

#End Region

End Class
