<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFixTransaction
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lstTransactions = New System.Windows.Forms.ListView()
        Me.colID = New System.Windows.Forms.ColumnHeader()
        Me.colDate = New System.Windows.Forms.ColumnHeader()
        Me.colType = New System.Windows.Forms.ColumnHeader()
        Me.colAmount = New System.Windows.Forms.ColumnHeader()
        Me.colComment = New System.Windows.Forms.ColumnHeader()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkUseOrigPostDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdVoid = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(600, 24)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "Fix Transactions"
        '
        'lstTransactions
        '
        Me.lstTransactions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTransactions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colDate, Me.colType, Me.colAmount, Me.colComment})
        Me.lstTransactions.FullRowSelect = True
        Me.lstTransactions.Location = New System.Drawing.Point(16, 44)
        Me.lstTransactions.Name = "lstTransactions"
        Me.lstTransactions.Size = New System.Drawing.Size(760, 240)
        Me.lstTransactions.TabIndex = 0
        Me.lstTransactions.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Text = "Receipt #"
        Me.colID.Width = 90
        '
        'colDate
        '
        Me.colDate.Text = "Date"
        Me.colDate.Width = 140
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 130
        '
        'colAmount
        '
        Me.colAmount.Text = "Amount"
        Me.colAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAmount.Width = 100
        '
        'colComment
        '
        Me.colComment.Text = "Comment"
        Me.colComment.Width = 280
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(16, 298)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(120, 22)
        Me.lblComment.TabIndex = 11
        Me.lblComment.Text = "Void Comment:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(140, 296)
        Me.txtComment.MaxLength = 255
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(480, 22)
        Me.txtComment.TabIndex = 1
        '
        'chkUseOrigPostDate
        '
        Me.chkUseOrigPostDate.Location = New System.Drawing.Point(140, 326)
        Me.chkUseOrigPostDate.Name = "chkUseOrigPostDate"
        Me.chkUseOrigPostDate.Size = New System.Drawing.Size(300, 22)
        Me.chkUseOrigPostDate.TabIndex = 2
        Me.chkUseOrigPostDate.Text = "Post the void on the original date"
        '
        'cmdVoid
        '
        Me.cmdVoid.Appearance.Image = My.Resources.wrench24
        Me.cmdVoid.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVoid.Location = New System.Drawing.Point(140, 362)
        Me.cmdVoid.Name = "cmdVoid"
        Me.cmdVoid.Size = New System.Drawing.Size(96, 40)
        Me.cmdVoid.TabIndex = 3
        Me.cmdVoid.Text = "Void"
        '
        'CmdClose
        '
        Me.CmdClose.Appearance.Image = My.Resources.delete24
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(248, 362)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "Close"
        '
        'ucFixTransaction
        '
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdVoid)
        Me.Controls.Add(Me.chkUseOrigPostDate)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.lstTransactions)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucFixTransaction"
        Me.Size = New System.Drawing.Size(792, 420)
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lstTransactions As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComment As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkUseOrigPostDate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdVoid As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
