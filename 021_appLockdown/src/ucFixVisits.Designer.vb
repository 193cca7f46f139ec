<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFixVisits
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblVisit = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReason = New Infragistics.Win.Misc.UltraLabel()
        Me.txtReason = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdVoid = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Text = "Fix Visit"
        '
        'lblVisit
        '
        Me.lblVisit.Location = New System.Drawing.Point(8, 40)
        Me.lblVisit.Size = New System.Drawing.Size(600, 96)
        '
        'lblReason
        '
        Me.lblReason.Location = New System.Drawing.Point(8, 148)
        Me.lblReason.Size = New System.Drawing.Size(600, 20)
        Me.lblReason.Text = "Why is this visit being voided?"
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(8, 172)
        Me.txtReason.Size = New System.Drawing.Size(600, 21)
        Me.txtReason.TabIndex = 0
        '
        'cmdVoid
        '
        Me.cmdVoid.Location = New System.Drawing.Point(424, 208)
        Me.cmdVoid.Size = New System.Drawing.Size(88, 32)
        Me.cmdVoid.TabIndex = 1
        Me.cmdVoid.Text = "Void Visit"
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(520, 208)
        Me.CmdClose.Size = New System.Drawing.Size(88, 32)
        Me.CmdClose.TabIndex = 2
        Me.CmdClose.Text = "Close"
        '
        'ucFixVisits
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblVisit, Me.lblReason, Me.txtReason, Me.cmdVoid, Me.CmdClose})
        Me.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Name = "ucFixVisits"
        Me.Size = New System.Drawing.Size(624, 256)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVisit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReason As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtReason As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdVoid As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
