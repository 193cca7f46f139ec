Imports libLockdown

''' <summary>
''' Testing: switches the blocking of commissary ordering and tells whether a resident's orders
''' would be blocked now (by the posting restriction set, or everyone with none chosen).
''' </summary>
Public Class frmTestBlocking

    Private _Loading As Boolean

    Private Sub frmTestBlocking_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Loading = True
        chkBlockOrdering.Checked = Globals.GlobalSettings.UserOptions.BlockOrdering
        _Loading = False
    End Sub

    Private Sub chkBlockOrdering_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBlockOrdering.CheckedChanged
        If _Loading Then Exit Sub
        modMisc.BlockOrdering(chkBlockOrdering.Checked)
    End Sub

    Private Sub cmdTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Try
            Dim ResidentID As String = txtResidentID.Text.Trim
            If modMisc.IsOrderingBlocked(ResidentID) Then
                MsgBox("Ordering is blocked for " & ResidentID & ".", MsgBoxStyle.Information, "Test Block Orders")
            Else
                MsgBox("Ordering is not blocked for " & ResidentID & ".", MsgBoxStyle.Information, "Test Block Orders")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Test Block Orders")
        End Try
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

End Class
