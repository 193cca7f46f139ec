' Lets a user edit a visit's sign-in and sign-out times through the visitation log web service.
' The caller sets Visit, and Visitor, before showing the form. Load fills the date and time
' controls from Visit and makes each pair read-only when the current user lacks the matching
' access flag. Save first reads the visit again from the server by VisitID. It then sends a
' sign-in override, a sign-out, or both, but only for the parts the user may change and whose
' values differ from the server's. Any error messages are joined and shown; with none, VisitSaved
' is raised and the form closes.
Imports libLockdown.Globals.GlobalSettings
Imports libLockdown.modMisc
Imports libLockdown.User
Imports libLockdown.WSTokenManager
Partial Public Class frmSignOutVisit

    ''' <summary>
    ''' Service client obtained once when the form is created and reused for every call made in
    ''' cmdSave_Click.
    ''' </summary>
    Private _WS As libLockdown.VisitationLogService.VisitationLogService = libLockdown.Globals.GlobalSettings.GetVisitationLogService

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Raised only after a save pass that produced no error message, just before the form closes,
    ''' including when no call needed to be sent.
    ''' </summary>
    Public Event VisitSaved()

    Public Property Visitor As libLockdown.VisitationLogService.RemoteVisitor
    Public Property Visit As libLockdown.VisitationLogService.RemoteVisits


    ''' <summary>
    ''' Appends one line per missing item to Warnings, so both lines appear when Visitor and Visit
    ''' are both unset; returns False if either is missing.
    ''' </summary>
    Private Function ValidateVisit(ByRef Warnings As String) As Boolean
        Dim Valid As Boolean = True
        If Visitor Is Nothing Then
            Valid = False
            Warnings = Warnings & "You must select a Visitor. " & ControlChars.CrLf
        End If
        If Visit Is Nothing Then
            Valid = False
            Warnings = Warnings & "You must select a visit. " & ControlChars.CrLf
        End If
        Return Valid
    End Function


    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Starts as Nothing; string concatenation treats Nothing as empty, so ValidateVisit can
        ' append to it directly.
        Dim Warnings As String
        If ValidateVisit(Warnings) = True Then

            Try
                'get visit info from server
                Dim visitData As libLockdown.VisitationLogService.RemoteVisits = _WS.GetVisitsFromVisitID(libLockdown.Globals.GlobalSettings.UserOptions.VisitationLogToken(""), libLockdown.Globals.GlobalSettings.UserOptions.CreditCardSiteCode(""), Visit.VisitID, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds()))

                Dim boolSaveResult As Boolean = False
                Dim Message As String = ""
                ' Joins the picker's short date with the typed time text, e.g. a date of 3/5 and
                ' "2:30 PM" give that day at 14:30; unparseable time text makes CDate throw, which
                ' lands in the Catch below.
                Dim strSignInTime As Date = CDate(CDate(dtStartDate.Value).ToShortDateString & " " & tmStart.Text.Trim)
                ' The value returned by MaxMinuteDate is both compared with the server value and
                ' sent as the new sign-out time.
                Dim strSignOutTime As Date = MaxMinuteDate(CDate(CDate(dtEndDate.Value).ToShortDateString & " " & tmEnd.Text.Trim))


                If libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(UserAccessFlag.OverrideVisitSignInTime) Then
                    ' The server's sign-in time is cut to whole minutes before comparing, so a
                    ' stored 14:30:45 matches an entered 14:30 and no override is sent.
                    If New Date(visitData.DateTimeVisited.Year, visitData.DateTimeVisited.Month, visitData.DateTimeVisited.Day, visitData.DateTimeVisited.Hour, visitData.DateTimeVisited.Minute, 0) <> strSignInTime Then
                        Dim res As libLockdown.VisitationLogService.wsSaveRemoteTransactionResponse = _WS.OverrideVisitSignIn(libLockdown.Globals.GlobalSettings.UserOptions.VisitationLogToken(""), libLockdown.Globals.GlobalSettings.UserOptions.CreditCardSiteCode(""), visitData.VisitID, strSignInTime, libLockdown.Globals.GlobalSettings.CurrentUser.UserID, DateNow(), libLockdown.WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds()))
                        ' ResultCode 0 counts as success; any other code adds the server's message
                        ' to Message, which decides the outcome below.
                        If res.ResultCode = 0 Then
                            boolSaveResult = True
                        Else
                            boolSaveResult = False
                            Message = Message & res.Message
                        End If
                    End If
                End If


                If libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(UserAccessFlag.EnterVisitSignOutTime) Then
                    ' Unlike sign-in, the server's sign-out time is compared without cutting off
                    ' seconds.
                    If visitData.SignOutTime <> strSignOutTime Then
                        Dim res As libLockdown.VisitationLogService.wsSaveRemoteTransactionResponse = _WS.VisitSignOut(libLockdown.Globals.GlobalSettings.UserOptions.VisitationLogToken(""), libLockdown.Globals.GlobalSettings.UserOptions.CreditCardSiteCode(""), visitData.VisitID, strSignOutTime, libLockdown.Globals.GlobalSettings.CurrentUser.UserID, DateNow(), libLockdown.WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds()))
                        If res.ResultCode = 0 Then
                            boolSaveResult = True
                        Else
                            boolSaveResult = False
                            Message = Message & res.Message
                        End If

                    End If
                End If

                ' The outcome depends only on whether any failed call supplied message text.
                If (Message.Trim.Length > 0) Then
                    MsgBox("Error editing visit times. " & ControlChars.CrLf & ControlChars.CrLf & Message, MsgBoxStyle.Critical)
                Else
                    MsgBox("Save successful", MsgBoxStyle.Information)
                    RaiseEvent VisitSaved()
                    Me.Close()
                End If

            Catch ex As Exception
                ' Any exception, including one from the first server read or from date parsing,
                ' shows the full exception text and leaves the form open.
                MsgBox("Error received when attempting to edit the visit times. " & ControlChars.CrLf & ControlChars.CrLf & ex.ToString, MsgBoxStyle.Critical)
            End Try

        Else
            ' On failed validation the warnings are shown without contacting the server.
            MsgBox(Warnings, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Visit must be set before the form loads, since Visit.DateTimeVisited is read without a
    ''' check.
    ''' </summary>
    Private Sub frmSignOutVisit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim SignOutTimeReadOnly As Boolean = False
        Dim SignInTimeReadOnly As Boolean = False

        Dim VisitStartDate As Date = Visit.DateTimeVisited
        Dim VisitStartTime As String = Visit.DateTimeVisited.ToShortTimeString
        ' The end defaults to the current time; a positive SignOutUserID marks a visit already
        ' signed out, and its stored time is shown instead.
        Dim VisitEndDate As Date = Date.Now
        Dim VisitEndTime As String = Date.Now.ToShortTimeString

        If Visit.SignOutUserID > 0 Then
            VisitEndDate = Visit.SignOutTime
            VisitEndTime = Visit.SignOutTime.ToShortTimeString
        End If

        dtStartDate.Value = VisitStartDate
        tmStart.Text = VisitStartTime
        dtEndDate.Value = VisitEndDate
        tmEnd.Text = VisitEndTime

        If GlobalSettings.CurrentUser.IsAllowed(UserAccessFlag.OverrideVisitSignInTime) = False Then
            SignInTimeReadOnly = True
            tmStart.ReadOnly = True
            dtStartDate.ReadOnly = True
        End If

        If GlobalSettings.CurrentUser.IsAllowed(UserAccessFlag.EnterVisitSignOutTime) = False Then
            SignOutTimeReadOnly = True
            tmEnd.ReadOnly = True
            dtEndDate.ReadOnly = True
        End If

        ' When both pairs are read-only there is nothing to save, so the Save button is hidden and
        ' disabled.
        If SignInTimeReadOnly = True And SignOutTimeReadOnly = True Then
            cmdSave.Visible = False
            cmdSave.Enabled = False
        End If

    End Sub
End Class
