<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCashDrawer
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCashDrawer = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbCashDrawer = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.gridTransactions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblExpectedLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblExpected = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCountLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCount = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCommentLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdCount = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cmbCashDrawer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(300, 28)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Cash Drawer Count"
        '
        'lblCashDrawer
        '
        Me.lblCashDrawer.Location = New System.Drawing.Point(16, 52)
        Me.lblCashDrawer.Name = "lblCashDrawer"
        Me.lblCashDrawer.Size = New System.Drawing.Size(90, 20)
        Me.lblCashDrawer.TabIndex = 1
        Me.lblCashDrawer.Text = "Cash Drawer:"
        '
        'cmbCashDrawer
        '
        Me.cmbCashDrawer.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbCashDrawer.Location = New System.Drawing.Point(112, 50)
        Me.cmbCashDrawer.Name = "cmbCashDrawer"
        Me.cmbCashDrawer.Size = New System.Drawing.Size(260, 21)
        Me.cmbCashDrawer.TabIndex = 2
        '
        'gridTransactions
        '
        Me.gridTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTransactions.Location = New System.Drawing.Point(16, 82)
        Me.gridTransactions.Name = "gridTransactions"
        Me.gridTransactions.Size = New System.Drawing.Size(688, 300)
        Me.gridTransactions.TabIndex = 3
        '
        'lblExpectedLabel
        '
        Me.lblExpectedLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExpectedLabel.Location = New System.Drawing.Point(16, 394)
        Me.lblExpectedLabel.Name = "lblExpectedLabel"
        Me.lblExpectedLabel.Size = New System.Drawing.Size(120, 20)
        Me.lblExpectedLabel.TabIndex = 4
        Me.lblExpectedLabel.Text = "Uncounted Amount:"
        '
        'lblExpected
        '
        Me.lblExpected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExpected.Location = New System.Drawing.Point(140, 394)
        Me.lblExpected.Name = "lblExpected"
        Me.lblExpected.Size = New System.Drawing.Size(120, 20)
        Me.lblExpected.TabIndex = 5
        '
        'lblCountLabel
        '
        Me.lblCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCountLabel.Location = New System.Drawing.Point(16, 424)
        Me.lblCountLabel.Name = "lblCountLabel"
        Me.lblCountLabel.Size = New System.Drawing.Size(120, 20)
        Me.lblCountLabel.TabIndex = 6
        Me.lblCountLabel.Text = "Counted Amount:"
        '
        'txtCount
        '
        Me.txtCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCount.Location = New System.Drawing.Point(140, 422)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(120, 21)
        Me.txtCount.TabIndex = 7
        '
        'lblCommentLabel
        '
        Me.lblCommentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCommentLabel.Location = New System.Drawing.Point(16, 454)
        Me.lblCommentLabel.Name = "lblCommentLabel"
        Me.lblCommentLabel.Size = New System.Drawing.Size(120, 20)
        Me.lblCommentLabel.TabIndex = 8
        Me.lblCommentLabel.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(140, 452)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(356, 21)
        Me.txtComment.TabIndex = 9
        '
        'cmdCount
        '
        Me.cmdCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCount.Location = New System.Drawing.Point(500, 448)
        Me.cmdCount.Name = "cmdCount"
        Me.cmdCount.Size = New System.Drawing.Size(100, 28)
        Me.cmdCount.TabIndex = 10
        Me.cmdCount.Text = "C&ount"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdClose.Location = New System.Drawing.Point(604, 448)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(100, 28)
        Me.CmdClose.TabIndex = 11
        Me.CmdClose.Text = "&Close"
        '
        'ucCashDrawer
        '
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblCashDrawer)
        Me.Controls.Add(Me.cmbCashDrawer)
        Me.Controls.Add(Me.gridTransactions)
        Me.Controls.Add(Me.lblExpectedLabel)
        Me.Controls.Add(Me.lblExpected)
        Me.Controls.Add(Me.lblCountLabel)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.lblCommentLabel)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.cmdCount)
        Me.Controls.Add(Me.CmdClose)
        Me.Name = "ucCashDrawer"
        Me.Size = New System.Drawing.Size(720, 490)
        CType(Me.cmbCashDrawer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCashDrawer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbCashDrawer As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents gridTransactions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblExpectedLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblExpected As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCountLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCount As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCommentLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdCount As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
