' Records a visitor's sign-in through the visitation log web service. A caller assigns the Visitor
' property, and the user fills in the badge, area and purpose. The Save and Multi buttons both run
' the same validation and service call in cmdMulti_Click. The _IsMulti flag, shared by the two
' handlers, decides whether a successful save closes the form or clears it for another visit.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmAddVisit
    ''' <summary>
    ''' Holds the visitor assigned through the Visitor property; validation refuses to save while it
    ''' is Nothing.
    ''' </summary>
    Dim _Visitor As VisitationLogService.RemoteVisitor
    ''' <summary>
    ''' The service client is obtained once per form instance, when the field is initialised, and is
    ''' reused for every save.
    ''' </summary>
    Dim _WS As VisitationLogService.VisitationLogService = GlobalSettings.GetVisitationLogService
    ''' <summary>
    ''' True means the form stays open after a successful save; only cmdSave_Click sets it False,
    ''' and only for the length of its call.
    ''' </summary>
    Dim _IsMulti As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property Visitor As VisitationLogService.RemoteVisitor
        Get
            Return _Visitor
        End Get
        Set(ByVal value As VisitationLogService.RemoteVisitor)
            _Visitor = value
        End Set
    End Property

    ''' <summary>
    ''' Checks every required input rather than stopping at the first gap, adding one line per
    ''' problem to Warnings. For example, no visitor and a blank purpose give two lines and a False
    ''' result. Text is trimmed, so entries of only spaces count as empty.
    ''' </summary>
    Private Function ValidateVisit(ByRef Warnings As String) As Boolean
        Dim bIsValid As Boolean = True
        If _Visitor Is Nothing Then
            bIsValid = False
            Warnings &= "You must select a Visitor. " & vbNewLine
        End If
        If txtBadgeNumber.Text.Trim.Length < 1 Then
            bIsValid = False
            Warnings &= "You must specify the badge number. " & vbNewLine
        End If
        If txtAreaVisiting.Text.Trim.Length < 1 Then
            bIsValid = False
            Warnings &= "You must specify where the person is visiting. " & vbNewLine
        End If
        If txtVisitPurpose.Text.Trim.Length < 1 Then
            bIsValid = False
            Warnings &= "You must specify a purpose for the visit. " & vbNewLine
        End If
        Return bIsValid
    End Function

    Private Sub cmdSave_Click(sender As Object, e As System.EventArgs) Handles cmdSave.Click
        ' Routes Save through the Multi handler with the flag cleared, so a successful save closes
        ' the form.
        _IsMulti = False
        cmdMulti_Click(sender, e)
        ' Restores the flag after a failed or refused save, so a later Multi click keeps the form
        ' open.
        _IsMulti = True

    End Sub

    Private Sub cmdMulti_Click(sender As Object, e As System.EventArgs) Handles cmdMulti.Click

        Dim Warnings As String
        If ValidateVisit(Warnings) Then
            Try
                'Create visit
                Dim bv As New VisitationLogService.RemoteVisits
                ' The sign-in time, update time and original sign-in date all take the current
                ' local clock. The deletion and sign-out fields get zero IDs and 1 January 1900
                ' dates because the new visit has neither yet.
                With bv
                    .VisitorID = _Visitor.VisitorID
                    .UserID = GlobalSettings.CurrentUser.UserID
                    .BadgeNumber = txtBadgeNumber.Text
                    .Visiting = txtAreaVisiting.Text
                    .Purpose = txtVisitPurpose.Text
                    .DateTimeVisited = Date.Now
                    .DateUpdated = DateTime.Now
                    .DeleteReason = ""
                    .DeleteUserID = 0
                    .DeletionDate = New Date(1900, 1, 1)
                    .SignOutTime = New Date(1900, 1, 1) 'Date Needed, yet null
                    .SignOutUserID = 0 'Int Needed, yet 0
                    .OverrideSignInUserId = 0
                    .SignInTimeUpdated = New Date(1900, 1, 1)
                    .SignOutTimeUpdated = New Date(1900, 1, 1)
                    .OriginalSignInDate = Date.Now
                End With


                ' The result code decides the outcome: only Success closes or resets the form, and
                ' every other code leaves the entered details in place for another try.
                Dim Response As VisitationLogService.wsSaveRemoteTransactionResponse = _WS.CreateVisit(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), bv, WSTokenManager.GetServiceAnswerComponents(Of VisitationLogService.AnswerComponents)(GetCreds()))
                Select Case Response.ResultCode
                    Case libLockdown.VisitationLogService.ResultCodes.Success
                        MsgBox("The visit was successfully saved.")

                        If _IsMulti = False Then
                            _IsMulti = True
                            Me.Close()
                        Else
                            ResetForm()
                        End If

                    Case libLockdown.VisitationLogService.ResultCodes.DuplicateRecord
                        MsgBox("This is a duplicate visit, if you have reached this message in error please contact technical support.")
                    Case libLockdown.VisitationLogService.ResultCodes.SQLError
                        MsgBox("There was an error saving the visit.  " & Response.Message & vbNewLine & "If the problem persists please contact technical support with the contents of this message.")
                    Case Else
                        MsgBox("Unrecognized response code, try your save again.  If the problem persists please contact technical support.")
                End Select
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            MessageBox.Show(Warnings, "Incomplete Visit Details", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtBadgeNumber_ValueChanged(sender As Object, e As System.EventArgs) Handles txtBadgeNumber.ValueChanged

    End Sub

    ''' <summary>
    ''' Clears the area and purpose but keeps the badge number text, then moves focus there for the
    ''' next entry.
    ''' </summary>
    Private Sub ResetForm()
        'reset the form
        txtAreaVisiting.Text = ""
        txtVisitPurpose.Text = ""
        txtBadgeNumber.Focus()
    End Sub
End Class
