Imports libLockdown

''' <summary>
''' Fixes a visit logged in error (the visitor screen's "Fix Visit"): the visit is voided on the
''' visitation log service with the reason given. VisitFixed tells the visitor screen to reload.
''' </summary>
Public Class ucFixVisits

    Public Property Visitor As VisitationLogService.RemoteVisitor
    Public Property Visit As VisitationLogService.RemoteVisits

    Public Event VisitFixed()

    ''' <summary>
    ''' Shows the visit; Visitor and Visit are set first.
    ''' </summary>
    Public Sub Start()
        lblVisit.Text = "Visitor: " & ucVisitorFind.VisitorDisplayName(Visitor) & vbCrLf &
                        "Signed in: " & Visit.DateTimeVisited.ToString & "    Badge: " & Visit.BadgeNumber & vbCrLf &
                        "Visiting: " & Visit.Visiting & vbCrLf &
                        "Purpose: " & Visit.Purpose
        txtReason.Text = ""
        txtReason.Focus()
    End Sub

    Private Sub cmdVoid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVoid.Click
        If txtReason.Text.Trim.Length = 0 Then
            MsgBox("Enter the reason the visit is voided.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            Dim Response As VisitationLogService.wsSaveRemoteTransactionResponse = GlobalSettings.GetVisitationLogService.VoidVisit(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Visitor.VisitorID, Visit.VisitID.ToString, CInt(GlobalSettings.CurrentUser.UserID), txtReason.Text.Trim, DateTime.Now, WSTokenManager.GetServiceAnswerComponents(Of VisitationLogService.AnswerComponents)(GetCreds()))
            If Response.ResultCode = VisitationLogService.ResultCodes.Success Then
                MsgBox("The visit was voided.")
                RaiseEvent VisitFixed()
                CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
            Else
                MsgBox("The visit could not be voided.  " & Response.Message)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
