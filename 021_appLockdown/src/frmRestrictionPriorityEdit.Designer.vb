<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRestrictionPriorityEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.lstPriority = New System.Windows.Forms.ListBox()
        Me.cmdUp = New Infragistics.Win.Misc.UltraButton()
        Me.cmdDown = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(12, 10)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(360, 22)
        Me.lblMessage.TabIndex = 10
        Me.lblMessage.Text = "Restrictions by priority, highest first:"
        '
        'lstPriority
        '
        Me.lstPriority.IntegralHeight = False
        Me.lstPriority.Location = New System.Drawing.Point(12, 36)
        Me.lstPriority.Name = "lstPriority"
        Me.lstPriority.Size = New System.Drawing.Size(260, 220)
        Me.lstPriority.TabIndex = 0
        '
        'cmdUp
        '
        Me.cmdUp.Location = New System.Drawing.Point(284, 36)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(88, 28)
        Me.cmdUp.TabIndex = 1
        Me.cmdUp.Text = "Up"
        '
        'cmdDown
        '
        Me.cmdDown.Location = New System.Drawing.Point(284, 70)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(88, 28)
        Me.cmdDown.TabIndex = 2
        Me.cmdDown.Text = "Down"
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Image = My.Resources.check24
        Me.cmdSave.Location = New System.Drawing.Point(80, 266)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        '
        'CmdClose
        '
        Me.CmdClose.Appearance.Image = My.Resources.delete24
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Location = New System.Drawing.Point(186, 266)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "Cancel"
        '
        'frmRestrictionPriorityEdit
        '
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(384, 316)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDown)
        Me.Controls.Add(Me.cmdUp)
        Me.Controls.Add(Me.lstPriority)
        Me.Controls.Add(Me.lblMessage)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRestrictionPriorityEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Restriction Priority"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMessage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lstPriority As System.Windows.Forms.ListBox
    Friend WithEvents cmdUp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDown As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
