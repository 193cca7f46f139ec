<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionEntry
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
        Me.lblInmateID = New Infragistics.Win.Misc.UltraLabel()
        Me.UcInmateFindDropdown1 = New ucAccountFind()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblBankAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFix = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblBatchEntry = New Infragistics.Win.Misc.UltraLabel()
        Me.UcInmateStatus1 = New ucInmateStatus()
        CType(Me.UcInmateFindDropdown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInmateID
        '
        Me.lblInmateID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInmateID.Location = New System.Drawing.Point(16, 13)
        Me.lblInmateID.Name = "lblInmateID"
        Me.lblInmateID.Size = New System.Drawing.Size(88, 23)
        Me.lblInmateID.TabIndex = 10
        Me.lblInmateID.Text = "Account:"
        '
        'UcInmateFindDropdown1
        '
        Me.UcInmateFindDropdown1.AllowAllIDSearches = True
        Me.UcInmateFindDropdown1.AutoSelectNextControl = True
        Me.UcInmateFindDropdown1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UcInmateFindDropdown1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcInmateFindDropdown1.Location = New System.Drawing.Point(104, 12)
        Me.UcInmateFindDropdown1.Name = "UcInmateFindDropdown1"
        Me.UcInmateFindDropdown1.ShowFullMenu = True
        Me.UcInmateFindDropdown1.ShowResidents = True
        Me.UcInmateFindDropdown1.ShowSiteFunds = True
        Me.UcInmateFindDropdown1.Size = New System.Drawing.Size(304, 22)
        Me.UcInmateFindDropdown1.TabIndex = 0
        Me.UcInmateFindDropdown1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picSearch
        '
        Me.picSearch.Image = My.Resources.view16
        Me.picSearch.Location = New System.Drawing.Point(410, 15)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 11
        '
        'lblBankAccount
        '
        Me.lblBankAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccount.Location = New System.Drawing.Point(456, 12)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.lblBankAccount.TabIndex = 12
        Me.lblBankAccount.Text = "Bank Account"
        Me.lblBankAccount.Visible = False
        '
        'cmbBankAccount
        '
        Me.cmbBankAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(456, 12)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 13
        Me.cmbBankAccount.Visible = False
        '
        'panelButtons
        '
        Me.panelButtons.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.panelButtons.Controls.Add(Me.cmdSave)
        Me.panelButtons.Controls.Add(Me.cmdFix)
        Me.panelButtons.Controls.Add(Me.cmdHelp)
        Me.panelButtons.Controls.Add(Me.CmdClose)
        Me.panelButtons.Controls.Add(Me.lblBatchEntry)
        Me.panelButtons.Location = New System.Drawing.Point(60, 346)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(600, 48)
        Me.panelButtons.TabIndex = 20
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Image = My.Resources.check24
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(8, 4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        '
        'cmdFix
        '
        Me.cmdFix.Appearance.Image = My.Resources.wrench24
        Me.cmdFix.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFix.Location = New System.Drawing.Point(112, 4)
        Me.cmdFix.Name = "cmdFix"
        Me.cmdFix.Size = New System.Drawing.Size(96, 40)
        Me.cmdFix.TabIndex = 1
        Me.cmdFix.Text = "Fix"
        '
        'cmdHelp
        '
        Me.cmdHelp.Appearance.Image = My.Resources.help2_24
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.Location = New System.Drawing.Point(216, 4)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 2
        Me.cmdHelp.Text = "Help"
        '
        'CmdClose
        '
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Appearance.Image = My.Resources.delete24
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(320, 4)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Close"
        '
        'lblBatchEntry
        '
        Me.lblBatchEntry.Location = New System.Drawing.Point(428, 14)
        Me.lblBatchEntry.Name = "lblBatchEntry"
        Me.lblBatchEntry.Size = New System.Drawing.Size(168, 22)
        Me.lblBatchEntry.TabIndex = 4
        Me.lblBatchEntry.Text = "Batch Entry"
        Me.lblBatchEntry.Visible = False
        '
        'UcInmateStatus1
        '
        Me.UcInmateStatus1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcInmateStatus1.DisplayLocation = True
        Me.UcInmateStatus1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcInmateStatus1.Location = New System.Drawing.Point(0, 398)
        Me.UcInmateStatus1.Name = "UcInmateStatus1"
        Me.UcInmateStatus1.Size = New System.Drawing.Size(720, 120)
        Me.UcInmateStatus1.TabIndex = 21
        Me.UcInmateStatus1.TabStop = False
        '
        'frmTransactionEntry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(720, 518)
        Me.Controls.Add(Me.UcInmateStatus1)
        Me.Controls.Add(Me.panelButtons)
        Me.Controls.Add(Me.cmbBankAccount)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.UcInmateFindDropdown1)
        Me.Controls.Add(Me.lblInmateID)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransactionEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.UcInmateFindDropdown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInmateID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcInmateFindDropdown1 As ucAccountFind
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblBankAccount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFix As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblBatchEntry As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcInmateStatus1 As ucInmateStatus

End Class
