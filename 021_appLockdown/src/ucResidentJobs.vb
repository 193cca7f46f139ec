' Shows the current facility's resident worker jobs in a grid and lets permitted users add or edit
' them through frmJobEdit. The loaded list is kept in _ResidentJobs and handed to each edit form,
' and it is reloaded from the database after every dialog closes. Start must run before the grid
' shows anything.
Imports libLockdown
Imports libDebitCards
Public Class ucResidentJobs


    ''' <summary>
    ''' Cached list bound to the grid; DisplayJobs reloads it only when it is empty or when a
    ''' refresh is requested.
    ''' </summary>
    Private _ResidentJobs As New ResidentWorkerJobList

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub Start()
        Me.DisplayJobs(False)

        ' Only the New button is disabled here; double-click editing checks the same permission
        ' separately.
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollJobEdit) Then
            Me.cmdNew.Enabled = False
        End If
    End Sub

    Private Sub DisplayJobs(ByVal RefreshList As Boolean)
        ' An empty list always triggers a reload, so an empty result from the unfiltered query in
        ' the toggle handler is replaced by the facility list.
        If _ResidentJobs.Count < 1 OrElse RefreshList Then
            _ResidentJobs = New ResidentWorkerJobList
            _ResidentJobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.AllByFacility, Globals.GlobalSettings.CurrentFacility.FacilityID, 0)
        End If
        Me.gridJobs.Selected.Rows.Clear()
        Me.gridJobs.BeginUpdate()
        Me.gridJobs.DataSource = _ResidentJobs
        Me.gridJobs.DataBind()
        Me.gridJobs.EndUpdate()
        Me.gridJobs.Refresh()
    End Sub

    Public Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim EditForm As New frmJobEdit
        EditForm._JobList = _ResidentJobs
        EditForm.ShowDialog(Me)
        Me.DisplayJobs(True)
    End Sub

    Public Sub gridJobs_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridJobs.DoubleClick
        If Me.gridJobs.Selected.Rows.Count > 0 Then
            If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollJobEdit) Then
                Dim EditForm As New frmJobEdit
                EditForm._JobList = _ResidentJobs
                ' Only the first selected row is edited, identified by its job ID cell.
                EditForm.JobID = CInt(gridJobs.Selected.Rows(0).Cells("ResidentWorkerJobID").Value)
                EditForm.ShowDialog(Me)
                Me.DisplayJobs(True)
            End If
        End If
    End Sub

    Public Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' DirectCast throws if the control's parent form is not a Form1.
        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Public Sub lblShowInactive_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblShowInactive.Click, lblHideInactive.Click
        lblShowInactive.Visible = Not lblShowInactive.Visible
        lblHideInactive.Visible = Not lblHideInactive.Visible
        ' While the hide label is visible, jobs come from the unfiltered All query with zero
        ' arguments rather than by facility; the other branch reloads the facility list.
        If lblHideInactive.Visible = True Then
            _ResidentJobs = New ResidentWorkerJobList
            _ResidentJobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.All, 0, 0)
            Me.DisplayJobs(False)
        Else
            Me.DisplayJobs(True)
        End If

    End Sub


End Class
