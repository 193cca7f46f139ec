<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankInterestDistribution
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBankAccount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBankAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New ucIntegerEdit()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 16)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(144, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Bank Account:"
        '
        'lblBankAccount
        '
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblBankAccount.Location = New System.Drawing.Point(152, 16)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(296, 23)
        Me.lblBankAccount.TabIndex = 1
        '
        'lblAmount
        '
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblAmount.Location = New System.Drawing.Point(8, 48)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(144, 23)
        Me.lblAmount.TabIndex = 2
        Me.lblAmount.Text = "Interest Amount:"
        '
        'nmAmount
        '
        Me.nmAmount.Location = New System.Drawing.Point(152, 46)
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(120, 23)
        Me.nmAmount.TabIndex = 3
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 80)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(144, 23)
        Me.UltraLabel3.TabIndex = 4
        Me.UltraLabel3.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(152, 78)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(296, 21)
        Me.txtComment.TabIndex = 5
        '
        'cmdSave
        '
        Appearance1.Image = My.Resources.Resources.check24
        Me.cmdSave.Appearance = Appearance1
        Me.cmdSave.Location = New System.Drawing.Point(240, 120)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(100, 32)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "&Distribute"
        '
        'CmdClose
        '
        Appearance2.Image = My.Resources.Resources.delete24
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Location = New System.Drawing.Point(348, 120)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(100, 32)
        Me.CmdClose.TabIndex = 7
        Me.CmdClose.Text = "&Close"
        '
        'frmBankInterestDistribution
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(460, 164)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.CmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBankInterestDistribution"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bank Interest Distribution"
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
