<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetDateRange
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblPrompt As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblPrompt = New Infragistics.Win.Misc.UltraLabel
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.SuspendLayout()
        '
        'lblPrompt
        '
        Me.lblPrompt.Location = New System.Drawing.Point(12, 12)
        Me.lblPrompt.Size = New System.Drawing.Size(300, 36)
        Me.lblPrompt.Text = "Select the date range."
        '
        'dtStartDate
        '
        Me.dtStartDate.Location = New System.Drawing.Point(12, 56)
        Me.dtStartDate.Size = New System.Drawing.Size(128, 21)
        Me.dtStartDate.TabIndex = 0
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(150, 58)
        Me.lblTo.Size = New System.Drawing.Size(24, 20)
        Me.lblTo.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.Location = New System.Drawing.Point(180, 56)
        Me.dtEndDate.Size = New System.Drawing.Size(128, 21)
        Me.dtEndDate.TabIndex = 1
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(124, 96)
        Me.cmdOK.Size = New System.Drawing.Size(88, 32)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        '
        'CmdClose
        '
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Location = New System.Drawing.Point(220, 96)
        Me.CmdClose.Size = New System.Drawing.Size(88, 32)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Cancel"
        '
        'frmGetDateRange
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(322, 140)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPrompt, Me.dtStartDate, Me.lblTo, Me.dtEndDate, Me.cmdOK, Me.CmdClose})
        Me.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetDateRange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Date Range"
        Me.ResumeLayout(False)

    End Sub

End Class
