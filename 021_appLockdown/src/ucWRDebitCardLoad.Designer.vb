<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWRDebitCardLoad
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
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResident = New Infragistics.Win.Misc.UltraLabel()
        Me.afResident = New appLockdown.ucAccountFind()
        Me.lblCardCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCard = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBalanceCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBalance = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New appLockdown.ucIntegerEdit()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdLoad = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.afResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fill_Panel
        '
        Me.Fill_Panel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdLoad)
        Me.Fill_Panel.Controls.Add(Me.txtComment)
        Me.Fill_Panel.Controls.Add(Me.lblComment)
        Me.Fill_Panel.Controls.Add(Me.nmAmount)
        Me.Fill_Panel.Controls.Add(Me.lblAmount)
        Me.Fill_Panel.Controls.Add(Me.lblBalance)
        Me.Fill_Panel.Controls.Add(Me.lblBalanceCaption)
        Me.Fill_Panel.Controls.Add(Me.lblCard)
        Me.Fill_Panel.Controls.Add(Me.lblCardCaption)
        Me.Fill_Panel.Controls.Add(Me.afResident)
        Me.Fill_Panel.Controls.Add(Me.lblResident)
        Me.Fill_Panel.Controls.Add(Me.lblTitle)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(480, 300)
        Me.Fill_Panel.TabIndex = 0
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(24, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.TabIndex = 100
        Me.lblTitle.Text = "Work Release Debit Card Load"
        '
        'lblResident
        '
        Me.lblResident.BackColor = System.Drawing.Color.Transparent
        Me.lblResident.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResident.Location = New System.Drawing.Point(24, 64)
        Me.lblResident.Name = "lblResident"
        Me.lblResident.Size = New System.Drawing.Size(112, 24)
        Me.lblResident.TabIndex = 101
        Me.lblResident.Text = "Resident:"
        '
        'afResident
        '
        Me.afResident.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.afResident.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afResident.Location = New System.Drawing.Point(144, 64)
        Me.afResident.Name = "afResident"
        Me.afResident.ShowResidents = True
        Me.afResident.ShowSiteFunds = False
        Me.afResident.Size = New System.Drawing.Size(296, 22)
        Me.afResident.TabIndex = 0
        '
        'lblCardCaption
        '
        Me.lblCardCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCardCaption.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardCaption.Location = New System.Drawing.Point(24, 96)
        Me.lblCardCaption.Name = "lblCardCaption"
        Me.lblCardCaption.Size = New System.Drawing.Size(112, 24)
        Me.lblCardCaption.TabIndex = 102
        Me.lblCardCaption.Text = "Card:"
        '
        'lblCard
        '
        Me.lblCard.BackColor = System.Drawing.Color.Transparent
        Me.lblCard.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCard.Location = New System.Drawing.Point(144, 96)
        Me.lblCard.Name = "lblCard"
        Me.lblCard.Size = New System.Drawing.Size(296, 24)
        Me.lblCard.TabIndex = 103
        '
        'lblBalanceCaption
        '
        Me.lblBalanceCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblBalanceCaption.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalanceCaption.Location = New System.Drawing.Point(24, 124)
        Me.lblBalanceCaption.Name = "lblBalanceCaption"
        Me.lblBalanceCaption.Size = New System.Drawing.Size(112, 24)
        Me.lblBalanceCaption.TabIndex = 104
        Me.lblBalanceCaption.Text = "Balance:"
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.Transparent
        Me.lblBalance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(144, 124)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(296, 24)
        Me.lblBalance.TabIndex = 105
        '
        'lblAmount
        '
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(24, 156)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(112, 24)
        Me.lblAmount.TabIndex = 106
        Me.lblAmount.Text = "Load Amount:"
        '
        'nmAmount
        '
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = True
        Me.nmAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount.Location = New System.Drawing.Point(144, 156)
        Me.nmAmount.MinValue = 0.0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmAmount.TabIndex = 1
        Me.nmAmount.Value = 0L
        '
        'lblComment
        '
        Me.lblComment.BackColor = System.Drawing.Color.Transparent
        Me.lblComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.Location = New System.Drawing.Point(24, 188)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(112, 24)
        Me.lblComment.TabIndex = 107
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(144, 188)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(296, 22)
        Me.txtComment.TabIndex = 2
        '
        'cmdLoad
        '
        Me.cmdLoad.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoad.Location = New System.Drawing.Point(240, 232)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(96, 32)
        Me.cmdLoad.TabIndex = 3
        Me.cmdLoad.Text = "&Load Card"
        '
        'CmdClose
        '
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(344, 232)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 32)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "&Close"
        '
        'ucWRDebitCardLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Fill_Panel)
        Me.Name = "ucWRDebitCardLoad"
        Me.Size = New System.Drawing.Size(480, 300)
        Me.Fill_Panel.ResumeLayout(False)
        CType(Me.afResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents afResident As appLockdown.ucAccountFind
    Friend WithEvents lblCardCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCard As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBalanceCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBalance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As appLockdown.ucIntegerEdit
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdLoad As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
End Class
