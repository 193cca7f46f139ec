''' <summary>
''' Lets the user pick an effective date and choose a promotion or demotion for one resident's job
''' assignment, reporting the choice through the PromoteDemote event. The caller sets Resident and
''' JobAssignment before showing the form, and the JobAssignment setter hides each button whose
''' paygrade is Nothing. Either action button raises the event first and then closes with OK, while
''' Close returns Cancel with no event.
''' </summary>
Public Class frmJobAssignmentEditPromote

    Event PromoteDemote(Type As libLockdown.JobAssignment.PromoteDemoteType, DateEffective As Date)

    Property Resident As libLockdown.FinancialEntity
        Get
            Resident = _Resident
        End Get
        Set(ByVal Value As libLockdown.FinancialEntity)
            _Resident = Value
            ' Value must not be Nothing, because its DisplayNameID is read at once for the label.
            Me.lblResident.Text = _Resident.DisplayNameID
        End Set
    End Property
    Dim _Resident As libLockdown.FinancialEntity

    Property JobAssignment As libLockdown.JobAssignment
        Get
            JobAssignment = _Assignment
        End Get
        Set(ByVal Value As libLockdown.JobAssignment)
            _Assignment = Value
            ' Buttons are only ever hidden here, never re-shown, so assigning a second assignment
            ' keeps any button an earlier one hid.
            If _Assignment.PromotionPaygrade Is Nothing Then Me.cmdPromote.Visible = False
            If _Assignment.DemotionPaygrade Is Nothing Then Me.cmdDemote.Visible = False
        End Set
    End Property
    Dim _Assignment As libLockdown.JobAssignment

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmJobAssignmentEditPromote_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The round trip through a short date string drops the time, leaving today at midnight.
        Me.dtPromotionEffective.Value = Date.Today.ToShortDateString
    End Sub

    Private Sub cmdPromote_Click(sender As Object, e As EventArgs) Handles cmdPromote.Click
        ' Listeners run synchronously while the dialog is still open, before DialogResult is set.
        RaiseEvent PromoteDemote(libLockdown.JobAssignment.PromoteDemoteType.Promotion, CDate(Me.dtPromotionEffective.Value))
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdDemote_Click(sender As Object, e As EventArgs) Handles cmdDemote.Click
        RaiseEvent PromoteDemote(libLockdown.JobAssignment.PromoteDemoteType.Demotion, CDate(Me.dtPromotionEffective.Value))
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
