' Records a visit through the visitation log web service, either as a brand-new visit for a chosen
' visitor or by adding inmates to an existing visit. The caller sets VisitMode, Visitor, Visit and
' optionally Residents before the form loads, and Load reads them to set up the badge box. Inmates
' picked in the account finder go into InmateList, which backs the grid. In AddInmate mode their
' EntityIDs are also kept in _NewInmates, so only those are sent on save and only those may be
' removed. Save validates first, then calls the service method for the mode, and closes the form
' only on success.
Imports libLockdown

Public Class frmAddInmateVisit
    ''' <summary>
    ''' NewVisit creates a visit from every listed inmate; AddInmate extends the visit in Visit with
    ''' only the inmates picked since the form loaded.
    ''' </summary>
    Enum AddVisitMode
        NewVisit = 0
        AddInmate = 1
    End Enum

    Private _Visitor As VisitationLogService.RemoteVisitor
    ''' <summary>
    ''' The service proxy is obtained once per form instance, when the field initializers run.
    ''' </summary>
    Private _WS As VisitationLogService.VisitationLogService = Globals.GlobalSettings.GetVisitationLogService()
    Private _DisplayResidents As libLockdown.FinancialEntityList
    ''' <summary>
    ''' Rebuilt by ReDim on every save, sized to the inmates being sent.
    ''' </summary>
    Private InmateGUIDs() As VisitationLogService.RemoteInmateGUID
    Private _Visit As VisitationLogService.RemoteVisits
    Private _VisitMode As AddVisitMode
    ''' <summary>
    ''' Holds the EntityIDs of inmates added during this session in AddInmate mode. It never holds
    ''' duplicates, because AccountSelected checks Contains before adding.
    ''' </summary>
    Private _NewInmates As New ArrayList

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property VisitMode() As AddVisitMode
        Get
            Return _VisitMode
        End Get
        Set(ByVal value As AddVisitMode)
            _VisitMode = value
        End Set
    End Property

    Public Property Visit() As VisitationLogService.RemoteVisits
        Get
            Return _Visit
        End Get
        Set(ByVal value As VisitationLogService.RemoteVisits)
            _Visit = value
        End Set
    End Property

    Public Property Visitor() As VisitationLogService.RemoteVisitor
        Get
            Return _Visitor
        End Get
        Set(ByVal value As VisitationLogService.RemoteVisitor)
            _Visitor = value
        End Set
    End Property

    Public Property Residents() As libLockdown.FinancialEntityList
        Get
            ' Returns the live InmateList, not a copy, so callers see later additions and
            ' removals.
            Return InmateList
        End Get
        Set(ByVal value As libLockdown.FinancialEntityList)
            Dim localobjectcollection As New FinancialEntityList
            localobjectcollection = value
            ' The rows of the assigned list are copied into InmateList's dataset. Because the
            ' local variable was reassigned to value, the newly constructed list is not what gets
            ' copied.
            localobjectcollection.CopyInto(InmateList.BaseDataset)
        End Set
    End Property

    ''' <summary>
    ''' Every check runs even after one fails, so Warnings collects one line per problem and the
    ''' user sees them all at once. Warnings is appended to, and concatenating onto an unassigned
    ''' string acts as concatenating onto an empty one.
    ''' </summary>
    Private Function ValidateVisit(ByRef Warnings As String) As Boolean
        Dim IsValid As Boolean = True
        If _Visitor Is Nothing Then
            IsValid = False
            Warnings &= "You must select a Visitor. " & vbNewLine
        End If

        If txtBadgeNumber.Text.Trim.Length < 1 Then
            IsValid = False
            Warnings &= "You must specify the badge number. " & vbNewLine
        End If

        If InmateList.Count < 1 Then
            IsValid = False
            Warnings &= "You must select an inmate to visit. " & vbNewLine
        End If

        ' The last two checks apply only in AddInmate mode, where a visit must exist and at least
        ' one inmate must be new.
        If _NewInmates.Count < 1 AndAlso _VisitMode = AddVisitMode.AddInmate Then
            IsValid = False
            Warnings &= "You must add new inmates to the visit to continue." & vbNewLine
        End If

        If _Visit Is Nothing AndAlso _VisitMode = AddVisitMode.AddInmate Then
            IsValid = False
            Warnings &= "You must have a visit selected to continue." & vbNewLine
        End If

        Return IsValid
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Warnings As String
        ' Any exception from the service call is shown as a message and the form stays open, so
        ' the user can retry.
        If ValidateVisit(Warnings) Then
            Try
                If _VisitMode = AddVisitMode.NewVisit Then
                    SaveNewVisit()
                Else
                    AddNewInmates()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            MessageBox.Show(Warnings, "Incomplete Visit Details", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Builds a visit stamped with the current time and user. The deletion, sign-out and override
    ''' fields get fixed 0, empty or 1/1/1900 values.
    ''' </summary>
    Private Sub SaveNewVisit()
        Dim v As New VisitationLogService.RemoteVisits
        v.VisitorID = _Visitor.VisitorID
        v.UserID = Globals.GlobalSettings.CurrentUser.UserID
        v.BadgeNumber = txtBadgeNumber.Text
        v.Visiting = "Inmate Visit"
        v.DateTimeVisited = Date.Now
        v.DateUpdated = Date.Now
        v.DeleteReason = ""
        v.DeleteUserID = 0
        v.DeletionDate = #1/1/1900#
        v.SignOutTime = #1/1/1900#
        v.SignOutUserID = 0
        v.OverrideSignInUserId = 0
        v.SignInTimeUpdated = #1/1/1900#
        v.SignOutTimeUpdated = #1/1/1900#
        v.OriginalSignInDate = Date.Now

        ' The upper bound is Count - 1, so 3 inmates give slots 0 to 2.
        ReDim InmateGUIDs(InmateList.Count - 1)
        Dim InmateString As String = "Inmates Visited: "
        For i As Integer = 0 To InmateList.Count - 1
            Dim InmateGUID As New VisitationLogService.RemoteInmateGUID
            InmateGUID.InmateGUID = New Guid(InmateList.Item(i).GUIDRef.ToString)
            InmateGUIDs(i) = InmateGUID
            InmateString &= InmateList.Item(i).DisplayName
            ' A separator goes only between names: two inmates A and B give "Inmates Visited: A,
            ' B".
            If i < InmateList.Count - 1 Then
                InmateString &= ", "
            End If
        Next
        v.Purpose = InmateString

        Dim Result As VisitationLogService.wsSaveRemoteTransactionResponse = _
            _WS.CreateVisitWithInmates(Globals.GlobalSettings.UserOptions.VisitationLogToken, _
                                       Globals.GlobalSettings.UserOptions.CreditCardSiteCode, _
                                       v, True, InmateGUIDs, _
                                       WSTokenManager.GetServiceAnswerComponents(Of VisitationLogService.AnswerComponents)(GetCreds()))

        ' Only Success closes the form. Every other result leaves the form and its list intact, so
        ' the save can be tried again.
        Select Case Result.ResultCode
            Case VisitationLogService.ResultCodes.Success
                MsgBox("The visit was successfully saved.")
                Me.Close()
            Case VisitationLogService.ResultCodes.DuplicateEntry
                MsgBox("This is a duplicate visit, if you have reached this message in error please contact technical support.")
            Case VisitationLogService.ResultCodes.UnknownError
                MsgBox("There was an error saving the visit." & vbCrLf & Result.Message & vbCrLf & "If the problem persists please contact technical support with the contents of this message.")
            Case Else
                MsgBox("Unrecognized response from the webserver, check your internet connection and try the save again.  If the problem persists please contact technical support.")
        End Select
    End Sub

    ''' <summary>
    ''' Only inmates in _NewInmates are sent, each looked up in InmateList by EntityID. Inmates
    ''' already on the visit are shown in the grid but not resubmitted.
    ''' </summary>
    Private Sub AddNewInmates()
        ReDim InmateGUIDs(_NewInmates.Count - 1)
        Dim InmateString As String = "Inmates Visited: "
        For i As Integer = 0 To _NewInmates.Count - 1
            Dim InmateGUID As New VisitationLogService.RemoteInmateGUID
            ' ArrayList stores Objects, so the ID is converted with CLng before Find.
            InmateGUID.InmateGUID = New Guid(InmateList.Find(CLng(_NewInmates.Item(i))).GUIDRef.ToString)
            InmateGUIDs(i) = InmateGUID
            InmateString &= InmateList.Find(CLng(_NewInmates.Item(i))).DisplayName
            If i < _NewInmates.Count - 1 Then
                InmateString &= ", "
            End If
        Next

        ' The summary string lists only the newly added inmates and is sent alongside the existing
        ' VisitID.
        Dim Result As VisitationLogService.wsSaveRemoteTransactionResponse = _
            _WS.AddInmateToVisit(Globals.GlobalSettings.UserOptions.VisitationLogToken, Globals.GlobalSettings.UserOptions.CreditCardSiteCode, _
                                 _Visit.VisitID, DateTime.Now, InmateGUIDs, InmateString, Globals.GlobalSettings.CurrentUser.UserID, _
                                 WSTokenManager.GetServiceAnswerComponents(Of VisitationLogService.AnswerComponents)(GetCreds()))

        Select Case Result.ResultCode
            Case VisitationLogService.ResultCodes.Success
                MsgBox("The inmates were successfully added to the visit.")
                Me.Close()
            Case VisitationLogService.ResultCodes.DuplicateEntry
                MsgBox(Result.Message & " If you have reached this message in error please contact technical support.")
            Case VisitationLogService.ResultCodes.UnknownError
                MsgBox("There was an error saving the visit." & vbCrLf & Result.Message & vbCrLf & "If the problem persists please contact technical support with the contents of this message.")
            Case Else
                MsgBox("Unrecognized response from the webserver, check your internet connection and try the save again.  If the problem persists please contact technical support.")
        End Select
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

    ''' <summary>
    ''' Only a committed selection changes anything. Afterwards the finder is cleared and refocused
    ''' so the next inmate can be searched for straight away.
    ''' </summary>
    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        If Committed Then
            InmateList.DBAddToList(Entity)
            ' EntityIDs are tracked only in AddInmate mode. In NewVisit mode every listed inmate
            ' is saved anyway, so no tracking is needed.
            If _VisitMode = AddVisitMode.AddInmate Then
                If Not _NewInmates.Contains(Entity.EntityID) Then
                    _NewInmates.Add(Entity.EntityID)
                End If
            End If
            BindResidentGrid()
            UcAccountFind1.Clear()
            UcAccountFind1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Binds the grid to a fresh copy of InmateList each time, not to InmateList itself. Removals
    ''' and additions therefore show only after this rebind.
    ''' </summary>
    Private Sub BindResidentGrid()
        _DisplayResidents = New libLockdown.FinancialEntityList
        gridResidents.BeginUpdate()

        InmateList.CopyInto(_DisplayResidents.BaseDataset)

        If _DisplayResidents.Count > 0 Then
            ' The existing selection is cleared before the rebind. lblDelete reads
            ' Selected.Rows(0), and without this a stale selection would remain.
            If Not gridResidents.Selected Is Nothing Then
                If gridResidents.Selected.Rows.Count > 0 Then
                    gridResidents.Selected.Rows.Clear()
                End If
            End If
            gridResidents.Visible = True
            gridResidents.DataSource = _DisplayResidents
            gridResidents.DataBind()
            ' EndUpdate is called on both branches, pairing with the BeginUpdate above. An empty
            ' list hides the grid instead of binding it.
            gridResidents.EndUpdate()
            gridResidents.Refresh()
        Else
            gridResidents.Visible = False
            gridResidents.EndUpdate()
        End If
    End Sub

    Private Sub frmAddInmateVisit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        UcAccountFind1.AutoSelectNextControl = False
        BindResidentGrid()

        ' In AddInmate mode Visit must already be set, because its BadgeNumber is read here. The
        ' badge is copied from the existing visit and locked.
        If _VisitMode = AddVisitMode.NewVisit Then
            txtBadgeNumber.Enabled = True
            txtBadgeNumber.Focus()
        Else
            txtBadgeNumber.Enabled = False
            txtBadgeNumber.Text = _Visit.BadgeNumber.Trim
            txtBadgeNumber.TabStop = False
            ' Clearing here means only inmates picked after the form opens count as new for
            ' validation, saving and removal.
            _NewInmates.Clear()
            UcAccountFind1.Focus()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub lblDelete_Click(sender As System.Object, e As System.EventArgs) Handles lblDelete.Click
        ' Only the first selected row is acted on.
        If gridResidents.Selected.Rows.Count > 0 Then
            If _VisitMode = AddVisitMode.AddInmate Then
                ' In AddInmate mode, inmates not picked in this session belong to the saved visit,
                ' so this form refuses to remove them.
                If Not _NewInmates.Contains(gridResidents.Selected.Rows(0).Cells("EntityID").Value) Then
                    MsgBox("You can only remove recently added inmates from the visit. To remove inmates that have already been saved you must click the ""Remove Inmates"" button.", MsgBoxStyle.OkOnly, "Invalid Remove")
                    Exit Sub
                End If
            End If

            Dim Entity As FinancialEntity
            Entity = InmateList.Find(gridResidents.Selected.Rows(0).Cells("EntityID").Value)
            If Not Entity Is Nothing Then
                ' The inmate is removed from both InmateList and _NewInmates, then the grid is
                ' rebound so the display matches the list.
                InmateList.Remove(Entity)
                If _NewInmates.Contains(gridResidents.Selected.Rows(0).Cells("EntityID").Value) Then _
                    _NewInmates.Remove(gridResidents.Selected.Rows(0).Cells("EntityID").Value)
                BindResidentGrid()
            Else
                MessageBox.Show("Internal error.  Could not find Resident in the list.")
            End If
        Else
            MessageBox.Show("You must select a resident to remove from the list.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class
