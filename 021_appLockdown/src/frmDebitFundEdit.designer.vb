<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebitFundEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents lblBankAccount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UcAccountFind1 As ucAccountFind
    Friend WithEvents lblNewFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCreateNewUser As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFundName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblFundName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHide As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCashOnlySales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblBankAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.lblNewFund = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCreateNewUser = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFundName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblFundName = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHide = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCashOnlySales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdReceiveMoney = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFundName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashOnlySales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBankAccount
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.lblBankAccount.Appearance = Appearance11
        Me.lblBankAccount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccount.Location = New System.Drawing.Point(32, 136)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(112, 24)
        Me.lblBankAccount.TabIndex = 277
        Me.lblBankAccount.Text = "Bank Account:"
        '
        'cmbBankAccount
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance12
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBankAccount.ButtonAppearance = Appearance37
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(152, 136)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 268
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkActive
        '
        Appearance38.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.FontData.Name = "Arial"
        Appearance38.FontData.SizeInPoints = 10.0!
        Appearance38.ForeColor = System.Drawing.Color.DimGray
        Me.chkActive.Appearance = Appearance38
        Me.chkActive.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkActive.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkActive.Location = New System.Drawing.Point(152, 168)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(88, 20)
        Me.chkActive.TabIndex = 267
        Me.chkActive.Text = "Active"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtNotes.Appearance = Appearance18
        Me.txtNotes.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(152, 208)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(604, 88)
        Me.txtNotes.TabIndex = 269
        Me.txtNotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance45.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = Appearance45
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance89.BackColor = System.Drawing.Color.White
        Appearance89.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance89.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance89.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance89
        Me.UcAccountFind1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = True
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.ExcludeGiftCardFund = False
        Me.UcAccountFind1.ExcludeMergedAccounts = False
        Me.UcAccountFind1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(152, 32)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowBondSiteFunds = False
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = True
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = True
        Me.UcAccountFind1.ShowResidents = False
        Me.UcAccountFind1.ShowSiteFunds = False
        Me.UcAccountFind1.Size = New System.Drawing.Size(224, 22)
        Me.UcAccountFind1.TabIndex = 264
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblNewFund
        '
        Appearance90.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance90.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance90.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance90.ForeColor = System.Drawing.Color.DimGray
        Appearance90.TextHAlignAsString = "Center"
        Me.lblNewFund.Appearance = Appearance90
        Me.lblNewFund.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNewFund.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewFund.Location = New System.Drawing.Point(264, 72)
        Me.lblNewFund.Name = "lblNewFund"
        Me.lblNewFund.Size = New System.Drawing.Size(264, 24)
        Me.lblNewFund.TabIndex = 276
        Me.lblNewFund.Text = "Adding New Debit Fund"
        Me.lblNewFund.Visible = False
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance99.BackColor = System.Drawing.Color.White
        Appearance99.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance99.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance99.Image = My.Resources.Resources.delete24
        Appearance99.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance99
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(624, 321)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 271
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance97.BackColor = System.Drawing.Color.White
        Appearance97.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance97.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance97.Image = My.Resources.Resources.check24
        Appearance97.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance97
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(32, 321)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 270
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdCreateNewUser
        '
        Appearance96.BackColor = System.Drawing.Color.White
        Appearance96.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance96.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance96.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance96.Image = My.Resources.Resources.currency_dollar24
        Appearance96.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdCreateNewUser.Appearance = Appearance96
        Me.cmdCreateNewUser.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdCreateNewUser.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreateNewUser.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCreateNewUser.Location = New System.Drawing.Point(472, 24)
        Me.cmdCreateNewUser.Name = "cmdCreateNewUser"
        Me.cmdCreateNewUser.Size = New System.Drawing.Size(264, 40)
        Me.cmdCreateNewUser.TabIndex = 265
        Me.cmdCreateNewUser.TabStop = False
        Me.cmdCreateNewUser.Text = "Create a New Debit Fund"
        Me.cmdCreateNewUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Appearance23.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance23
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(394, 32)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel3.TabIndex = 275
        Me.UltraLabel3.Text = "OR"
        '
        'UltraLabel2
        '
        Appearance103.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance103.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance103.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance103.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance103.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance103
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 33)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel2.TabIndex = 274
        Me.UltraLabel2.Text = "Pick a Debit Fund:"
        '
        'txtFundName
        '
        Appearance39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtFundName.Appearance = Appearance39
        Me.txtFundName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFundName.Location = New System.Drawing.Point(152, 104)
        Me.txtFundName.Name = "txtFundName"
        Me.txtFundName.Size = New System.Drawing.Size(264, 22)
        Me.txtFundName.TabIndex = 266
        Me.txtFundName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblFundName
        '
        Appearance84.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance84.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance84.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance84.ForeColor = System.Drawing.Color.DimGray
        Me.lblFundName.Appearance = Appearance84
        Me.lblFundName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFundName.Location = New System.Drawing.Point(32, 104)
        Me.lblFundName.Name = "lblFundName"
        Me.lblFundName.Size = New System.Drawing.Size(104, 24)
        Me.lblFundName.TabIndex = 273
        Me.lblFundName.Text = "Fund Name:"
        '
        'UltraLabel1
        '
        Appearance120.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance120.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance120.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance120.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance120
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(792, 373)
        Me.UltraLabel1.TabIndex = 272
        '
        'UltraLabel4
        '
        Appearance105.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance105.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance105.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance105.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance105.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance105
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(32, 216)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel4.TabIndex = 278
        Me.UltraLabel4.Text = "Notes:"
        '
        'lblHide
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblHide.Appearance = Appearance1
        Me.lblHide.Location = New System.Drawing.Point(28, 72)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(736, 240)
        Me.lblHide.TabIndex = 279
        '
        'chkCashOnlySales
        '
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.chkCashOnlySales.Appearance = Appearance2
        Me.chkCashOnlySales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkCashOnlySales.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkCashOnlySales.Checked = True
        Me.chkCashOnlySales.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCashOnlySales.Location = New System.Drawing.Point(248, 168)
        Me.chkCashOnlySales.Name = "chkCashOnlySales"
        Me.chkCashOnlySales.Size = New System.Drawing.Size(136, 20)
        Me.chkCashOnlySales.TabIndex = 280
        Me.chkCashOnlySales.Text = "Cash Only Sales"
        '
        'cmdReceiveMoney
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance3.Image = My.Resources.Resources.currency_dollar24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdReceiveMoney.Appearance = Appearance3
        Me.cmdReceiveMoney.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdReceiveMoney.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReceiveMoney.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdReceiveMoney.Location = New System.Drawing.Point(571, 157)
        Me.cmdReceiveMoney.Name = "cmdReceiveMoney"
        Me.cmdReceiveMoney.Size = New System.Drawing.Size(165, 40)
        Me.cmdReceiveMoney.TabIndex = 281
        Me.cmdReceiveMoney.TabStop = False
        Me.cmdReceiveMoney.Text = "Receive Money"
        Me.cmdReceiveMoney.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmDebitFundEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 373)
        Me.Controls.Add(Me.cmdReceiveMoney)
        Me.Controls.Add(Me.chkCashOnlySales)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Controls.Add(Me.cmbBankAccount)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.lblNewFund)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCreateNewUser)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.txtFundName)
        Me.Controls.Add(Me.lblFundName)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblHide)
        Me.Name = "frmDebitFundEdit"
        Me.Text = "Debit Fund Edit"
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFundName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashOnlySales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdReceiveMoney As Infragistics.Win.Misc.UltraButton
End Class
