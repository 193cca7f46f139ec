''' <summary>
''' Progress of the first-run copy: the bar fills by one step for each file that
''' LockdownBuilder copies out of Install\.
''' </summary>
Public Class frmWait

    Public Sub New(ByVal FileCount As Integer)
        InitializeComponent()
        Progress.Maximum = Math.Max(FileCount, 1)
    End Sub

    ''' <summary>Raised on the copying thread, so the step is handed to the form's thread.</summary>
    Public Sub FileCopied()
        If Me.InvokeRequired Then
            Me.BeginInvoke(New MethodInvoker(AddressOf FileCopied))
        ElseIf Progress.Value < Progress.Maximum Then
            Progress.Value += 1
        End If
    End Sub

End Class
