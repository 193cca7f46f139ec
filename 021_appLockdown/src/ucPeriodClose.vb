' Lets the user close a period as of a chosen ending date. Start shows the global period start
' date. Save checks and confirms the entered date, then passes the comment, the current time and
' MaxDayDate of that date to the site's PeriodClose on the global database. Close hands the
' control to its form's display stack.
Imports libLockdown.Globals

Public Class ucPeriodClose

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        Dim myControl As System.Windows.Forms.Control = Me

        ' The cast assumes the parent form is a Form1 and throws otherwise.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(myControl, False)

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim vResp As MsgBoxResult


        If Not IsDate(meCloseDate.Value) Then
            MsgBox("Please enter a valid period ending date.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        vResp = MsgBox("Are you sure you want to close the period ending " _
            & meCloseDate.Text & "?", MsgBoxStyle.YesNoCancel)

        ' No and Cancel both leave the period open without further message.
        If vResp = MsgBoxResult.Yes Then
            Try
                GlobalSettings.Site.PeriodClose(GlobalSettings.Database, Nothing, txtComment.Text, Now, MaxDayDate(CDate(meCloseDate.Value)), "", 0L, 0L)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            MsgBox("The period has been closed.")
        End If

    End Sub

    Public Sub Start()

        lblCloseDate.Text = GlobalSettings.PeriodStartDate.ToShortDateString

    End Sub

End Class
