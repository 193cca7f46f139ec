<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCheckReconcile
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
        Me.lblStatementDate = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStatementDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.lblStartBalance = New Infragistics.Win.Misc.UltraLabel()
        Me.txtStartBalance = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblEndBalance = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEndBalance = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblAdditions = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAdditions = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtAdditionComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDeductions = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDeductions = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtDeductionComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtReconcileComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdStart = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.dtStatementDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdditions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdditionComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeductions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeductionComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReconcileComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(400, 28)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Reconcile Bank Statement"
        '
        'lblStatementDate
        '
        Me.lblStatementDate.Location = New System.Drawing.Point(16, 56)
        Me.lblStatementDate.Name = "lblStatementDate"
        Me.lblStatementDate.Size = New System.Drawing.Size(150, 20)
        Me.lblStatementDate.TabIndex = 1
        Me.lblStatementDate.Text = "Statement Date:"
        '
        'dtStatementDate
        '
        Me.dtStatementDate.Location = New System.Drawing.Point(176, 54)
        Me.dtStatementDate.Name = "dtStatementDate"
        Me.dtStatementDate.Size = New System.Drawing.Size(120, 21)
        Me.dtStatementDate.TabIndex = 2
        '
        'lblStartBalance
        '
        Me.lblStartBalance.Location = New System.Drawing.Point(16, 86)
        Me.lblStartBalance.Name = "lblStartBalance"
        Me.lblStartBalance.Size = New System.Drawing.Size(150, 20)
        Me.lblStartBalance.TabIndex = 3
        Me.lblStartBalance.Text = "Beginning Balance:"
        '
        'txtStartBalance
        '
        Me.txtStartBalance.Location = New System.Drawing.Point(176, 84)
        Me.txtStartBalance.Name = "txtStartBalance"
        Me.txtStartBalance.Size = New System.Drawing.Size(120, 21)
        Me.txtStartBalance.TabIndex = 4
        '
        'lblEndBalance
        '
        Me.lblEndBalance.Location = New System.Drawing.Point(16, 116)
        Me.lblEndBalance.Name = "lblEndBalance"
        Me.lblEndBalance.Size = New System.Drawing.Size(150, 20)
        Me.lblEndBalance.TabIndex = 5
        Me.lblEndBalance.Text = "Ending Balance:"
        '
        'txtEndBalance
        '
        Me.txtEndBalance.Location = New System.Drawing.Point(176, 114)
        Me.txtEndBalance.Name = "txtEndBalance"
        Me.txtEndBalance.Size = New System.Drawing.Size(120, 21)
        Me.txtEndBalance.TabIndex = 6
        '
        'lblAdditions
        '
        Me.lblAdditions.Location = New System.Drawing.Point(16, 146)
        Me.lblAdditions.Name = "lblAdditions"
        Me.lblAdditions.Size = New System.Drawing.Size(150, 20)
        Me.lblAdditions.TabIndex = 7
        Me.lblAdditions.Text = "Interest / Additions:"
        '
        'txtAdditions
        '
        Me.txtAdditions.Location = New System.Drawing.Point(176, 144)
        Me.txtAdditions.Name = "txtAdditions"
        Me.txtAdditions.Size = New System.Drawing.Size(120, 21)
        Me.txtAdditions.TabIndex = 8
        '
        'txtAdditionComment
        '
        Me.txtAdditionComment.Location = New System.Drawing.Point(304, 144)
        Me.txtAdditionComment.Name = "txtAdditionComment"
        Me.txtAdditionComment.Size = New System.Drawing.Size(260, 21)
        Me.txtAdditionComment.TabIndex = 9
        '
        'lblDeductions
        '
        Me.lblDeductions.Location = New System.Drawing.Point(16, 176)
        Me.lblDeductions.Name = "lblDeductions"
        Me.lblDeductions.Size = New System.Drawing.Size(150, 20)
        Me.lblDeductions.TabIndex = 10
        Me.lblDeductions.Text = "Service Charges / Deductions:"
        '
        'txtDeductions
        '
        Me.txtDeductions.Location = New System.Drawing.Point(176, 174)
        Me.txtDeductions.Name = "txtDeductions"
        Me.txtDeductions.Size = New System.Drawing.Size(120, 21)
        Me.txtDeductions.TabIndex = 11
        '
        'txtDeductionComment
        '
        Me.txtDeductionComment.Location = New System.Drawing.Point(304, 174)
        Me.txtDeductionComment.Name = "txtDeductionComment"
        Me.txtDeductionComment.Size = New System.Drawing.Size(260, 21)
        Me.txtDeductionComment.TabIndex = 12
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(16, 206)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(150, 20)
        Me.lblComment.TabIndex = 13
        Me.lblComment.Text = "Comment:"
        '
        'txtReconcileComment
        '
        Me.txtReconcileComment.Location = New System.Drawing.Point(176, 204)
        Me.txtReconcileComment.Name = "txtReconcileComment"
        Me.txtReconcileComment.Size = New System.Drawing.Size(388, 21)
        Me.txtReconcileComment.TabIndex = 14
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(360, 244)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(100, 28)
        Me.cmdStart.TabIndex = 15
        Me.cmdStart.Text = "&Reconcile"
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(464, 244)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(100, 28)
        Me.CmdClose.TabIndex = 16
        Me.CmdClose.Text = "&Close"
        '
        'ucCheckReconcile
        '
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblStatementDate)
        Me.Controls.Add(Me.dtStatementDate)
        Me.Controls.Add(Me.lblStartBalance)
        Me.Controls.Add(Me.txtStartBalance)
        Me.Controls.Add(Me.lblEndBalance)
        Me.Controls.Add(Me.txtEndBalance)
        Me.Controls.Add(Me.lblAdditions)
        Me.Controls.Add(Me.txtAdditions)
        Me.Controls.Add(Me.txtAdditionComment)
        Me.Controls.Add(Me.lblDeductions)
        Me.Controls.Add(Me.txtDeductions)
        Me.Controls.Add(Me.txtDeductionComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.txtReconcileComment)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.CmdClose)
        Me.Name = "ucCheckReconcile"
        Me.Size = New System.Drawing.Size(584, 290)
        CType(Me.dtStatementDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdditions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdditionComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeductions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeductionComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReconcileComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStatementDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStatementDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblStartBalance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtStartBalance As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblEndBalance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEndBalance As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblAdditions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdditions As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtAdditionComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblDeductions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDeductions As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDeductionComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtReconcileComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
