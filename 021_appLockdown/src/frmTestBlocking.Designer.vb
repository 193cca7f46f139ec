<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestBlocking
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkBlockOrdering As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblResidentID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtResidentID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdTest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chkBlockOrdering = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblResidentID = New Infragistics.Win.Misc.UltraLabel
        Me.txtResidentID = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.cmdTest = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.SuspendLayout()
        Me.chkBlockOrdering.Location = New System.Drawing.Point(12, 12)
        Me.chkBlockOrdering.Size = New System.Drawing.Size(260, 20)
        Me.chkBlockOrdering.TabIndex = 0
        Me.chkBlockOrdering.Text = "Block commissary ordering"
        Me.lblResidentID.Location = New System.Drawing.Point(12, 46)
        Me.lblResidentID.Size = New System.Drawing.Size(90, 20)
        Me.lblResidentID.Text = "Resident ID:"
        Me.txtResidentID.Location = New System.Drawing.Point(104, 44)
        Me.txtResidentID.Size = New System.Drawing.Size(168, 21)
        Me.txtResidentID.TabIndex = 1
        Me.cmdTest.Location = New System.Drawing.Point(88, 80)
        Me.cmdTest.Size = New System.Drawing.Size(88, 32)
        Me.cmdTest.TabIndex = 2
        Me.cmdTest.Text = "Test"
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Location = New System.Drawing.Point(184, 80)
        Me.CmdClose.Size = New System.Drawing.Size(88, 32)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Close"
        Me.AcceptButton = Me.cmdTest
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(286, 124)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkBlockOrdering, Me.lblResidentID, Me.txtResidentID, Me.cmdTest, Me.CmdClose})
        Me.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTestBlocking"
        Me.Text = "Test Block Orders"
        Me.ResumeLayout(False)
    End Sub

End Class
