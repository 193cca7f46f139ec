<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPayrollPayEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayrollPayEntry))
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmBonusAmount = New appLockdown.ucIntegerEdit()
        Me.lblJobAssignments = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbJobAssignments = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblOvertimeHours = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHours = New Infragistics.Win.Misc.UltraLabel()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.lblWk1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblWk2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblWk3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblWk4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblWk5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblWk6 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDaysWorked = New Infragistics.Win.Misc.UltraLabel()
        Me.nmDaysWorked = New appLockdown.ucIntegerEdit()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.picAdd = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmdTerminate = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblFixedMonthHelp = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPrev = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPrev = New appLockdown.ucDecimalEdit()
        Me.nmWk1 = New appLockdown.ucDecimalEdit()
        Me.nmWk2 = New appLockdown.ucDecimalEdit()
        Me.nmWk3 = New appLockdown.ucDecimalEdit()
        Me.nmWk4 = New appLockdown.ucDecimalEdit()
        Me.nmWk5 = New appLockdown.ucDecimalEdit()
        Me.nmWk6 = New appLockdown.ucDecimalEdit()
        Me.nmOvertimeHours = New appLockdown.ucDecimalEdit()
        Me.nmBonusHours = New appLockdown.ucDecimalEdit()
        Me.nmHours = New appLockdown.ucDecimalEdit()
        CType(Me.nmBonusAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbJobAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDaysWorked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmWk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmWk2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmWk3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmWk4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmWk5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmWk6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmOvertimeHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmBonusHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.lblBackground.Appearance = Appearance1
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(466, 454)
        Me.lblBackground.TabIndex = 393
        '
        'UltraLabel2
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 248)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(128, 22)
        Me.UltraLabel2.TabIndex = 446
        Me.UltraLabel2.Text = "Bonus/Deduction:"
        '
        'nmBonusAmount
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance3.ForeColor = System.Drawing.Color.Black
        Appearance3.TextHAlignAsString = "Right"
        Me.nmBonusAmount.Appearance = Appearance3
        Me.nmBonusAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmBonusAmount.CurrencyDisplay = True
        Me.nmBonusAmount.DisplayZero = False
        Me.nmBonusAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmBonusAmount.ForeColor = System.Drawing.Color.Black
        Me.nmBonusAmount.Location = New System.Drawing.Point(152, 248)
        Me.nmBonusAmount.MaxValue = 1000000.0R
        Me.nmBonusAmount.MinValue = -1000000.0R
        Me.nmBonusAmount.Name = "nmBonusAmount"
        Me.nmBonusAmount.Size = New System.Drawing.Size(80, 22)
        Me.nmBonusAmount.TabIndex = 13
        Me.nmBonusAmount.Text = "$0.00"
        Me.nmBonusAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmBonusAmount.Value = 0L
        '
        'lblJobAssignments
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Appearance4.TextHAlignAsString = "Left"
        Me.lblJobAssignments.Appearance = Appearance4
        Me.lblJobAssignments.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblJobAssignments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobAssignments.Location = New System.Drawing.Point(24, 56)
        Me.lblJobAssignments.Name = "lblJobAssignments"
        Me.lblJobAssignments.Size = New System.Drawing.Size(56, 22)
        Me.lblJobAssignments.TabIndex = 445
        Me.lblJobAssignments.Tag = ""
        Me.lblJobAssignments.Text = "Jobs:"
        '
        'cmbJobAssignments
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbJobAssignments.Appearance = Appearance5
        Me.cmbJobAssignments.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbJobAssignments.ButtonAppearance = Appearance6
        Me.cmbJobAssignments.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbJobAssignments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbJobAssignments.Location = New System.Drawing.Point(152, 56)
        Me.cmbJobAssignments.Name = "cmbJobAssignments"
        Me.cmbJobAssignments.Size = New System.Drawing.Size(272, 22)
        Me.cmbJobAssignments.TabIndex = 1
        Me.cmbJobAssignments.TabStop = False
        Me.cmbJobAssignments.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblOvertimeHours
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Me.lblOvertimeHours.Appearance = Appearance7
        Me.lblOvertimeHours.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOvertimeHours.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOvertimeHours.Location = New System.Drawing.Point(24, 144)
        Me.lblOvertimeHours.Name = "lblOvertimeHours"
        Me.lblOvertimeHours.Size = New System.Drawing.Size(112, 22)
        Me.lblOvertimeHours.TabIndex = 444
        Me.lblOvertimeHours.Text = "Overtime Hours:"
        '
        'lblHours
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblHours.Appearance = Appearance8
        Me.lblHours.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHours.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHours.Location = New System.Drawing.Point(24, 88)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHours.Size = New System.Drawing.Size(56, 22)
        Me.lblHours.TabIndex = 443
        Me.lblHours.Text = "Hours:"
        '
        'picSearch
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picSearch.Appearance = Appearance9
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = resources.GetObject("picSearch.Image")
        Me.picSearch.Location = New System.Drawing.Point(424, 35)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 442
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.UcAccountFind1.Appearance = Appearance10
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance11
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = False
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.ExcludeGiftCardFund = False
        Me.UcAccountFind1.ExcludeMergedAccounts = False
        Me.UcAccountFind1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(152, 32)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowBondSiteFunds = False
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = False
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = True
        Me.UcAccountFind1.ShowResidents = True
        Me.UcAccountFind1.ShowSiteFunds = False
        Me.UcAccountFind1.Size = New System.Drawing.Size(272, 22)
        Me.UcAccountFind1.TabIndex = 0
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Appearance12.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance12
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(24, 32)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(80, 22)
        Me.UltraLabel4.TabIndex = 441
        Me.UltraLabel4.Tag = "Name"
        Me.UltraLabel4.Text = "Resident:"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance13.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance13.Image = My.Resources.Resources.delete24
        Appearance13.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.CmdClose.Appearance = Appearance13
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(264, 410)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 16
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance14.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance14.Image = My.Resources.Resources.check24
        Appearance14.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdSave.Appearance = Appearance14
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(104, 410)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 15
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblWk1
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.lblWk1.Appearance = Appearance15
        Me.lblWk1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWk1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk1.Location = New System.Drawing.Point(155, 88)
        Me.lblWk1.Name = "lblWk1"
        Me.lblWk1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblWk1.Size = New System.Drawing.Size(39, 22)
        Me.lblWk1.TabIndex = 453
        Me.lblWk1.Text = "Wk1"
        Me.lblWk1.Visible = False
        '
        'lblWk2
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.lblWk2.Appearance = Appearance16
        Me.lblWk2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWk2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk2.Location = New System.Drawing.Point(206, 88)
        Me.lblWk2.Name = "lblWk2"
        Me.lblWk2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblWk2.Size = New System.Drawing.Size(38, 22)
        Me.lblWk2.TabIndex = 454
        Me.lblWk2.Text = "Wk2"
        Me.lblWk2.Visible = False
        '
        'lblWk3
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.DimGray
        Me.lblWk3.Appearance = Appearance17
        Me.lblWk3.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWk3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk3.Location = New System.Drawing.Point(256, 88)
        Me.lblWk3.Name = "lblWk3"
        Me.lblWk3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblWk3.Size = New System.Drawing.Size(38, 22)
        Me.lblWk3.TabIndex = 455
        Me.lblWk3.Text = "Wk3"
        Me.lblWk3.Visible = False
        '
        'lblWk4
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Me.lblWk4.Appearance = Appearance18
        Me.lblWk4.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWk4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk4.Location = New System.Drawing.Point(305, 88)
        Me.lblWk4.Name = "lblWk4"
        Me.lblWk4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblWk4.Size = New System.Drawing.Size(39, 22)
        Me.lblWk4.TabIndex = 456
        Me.lblWk4.Text = "Wk4"
        Me.lblWk4.Visible = False
        '
        'lblWk5
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19.ForeColor = System.Drawing.Color.DimGray
        Me.lblWk5.Appearance = Appearance19
        Me.lblWk5.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWk5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk5.Location = New System.Drawing.Point(354, 88)
        Me.lblWk5.Name = "lblWk5"
        Me.lblWk5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblWk5.Size = New System.Drawing.Size(40, 22)
        Me.lblWk5.TabIndex = 457
        Me.lblWk5.Text = "Wk5"
        Me.lblWk5.Visible = False
        '
        'lblWk6
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.lblWk6.Appearance = Appearance20
        Me.lblWk6.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWk6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk6.Location = New System.Drawing.Point(405, 88)
        Me.lblWk6.Name = "lblWk6"
        Me.lblWk6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblWk6.Size = New System.Drawing.Size(39, 22)
        Me.lblWk6.TabIndex = 458
        Me.lblWk6.Text = "Wk6"
        Me.lblWk6.Visible = False
        '
        'lblDaysWorked
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.lblDaysWorked.Appearance = Appearance21
        Me.lblDaysWorked.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDaysWorked.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysWorked.Location = New System.Drawing.Point(24, 184)
        Me.lblDaysWorked.Name = "lblDaysWorked"
        Me.lblDaysWorked.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDaysWorked.Size = New System.Drawing.Size(56, 22)
        Me.lblDaysWorked.TabIndex = 460
        Me.lblDaysWorked.Text = "Days:"
        '
        'nmDaysWorked
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance22.ForeColor = System.Drawing.Color.Black
        Appearance22.TextHAlignAsString = "Right"
        Me.nmDaysWorked.Appearance = Appearance22
        Me.nmDaysWorked.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmDaysWorked.CurrencyDisplay = False
        Me.nmDaysWorked.DisplayZero = True
        Me.nmDaysWorked.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmDaysWorked.ForeColor = System.Drawing.Color.Black
        Me.nmDaysWorked.Location = New System.Drawing.Point(152, 184)
        Me.nmDaysWorked.MaxValue = 9999.0R
        Me.nmDaysWorked.MinValue = 0.0R
        Me.nmDaysWorked.Name = "nmDaysWorked"
        Me.nmDaysWorked.Size = New System.Drawing.Size(56, 22)
        Me.nmDaysWorked.TabIndex = 11
        Me.nmDaysWorked.Text = "0"
        Me.nmDaysWorked.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmDaysWorked.Value = 0L
        '
        'UltraLabel10
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel10.Appearance = Appearance23
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(24, 216)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(112, 22)
        Me.UltraLabel10.TabIndex = 462
        Me.UltraLabel10.Text = "Bonus Hours:"
        '
        'UltraLabel7
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.DimGray
        Appearance24.TextHAlignAsString = "Center"
        Me.UltraLabel7.Appearance = Appearance24
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(176, 280)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel7.TabIndex = 464
        Me.UltraLabel7.Text = "Comments"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtComment.Appearance = Appearance25
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(16, 304)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(432, 80)
        Me.txtComment.TabIndex = 14
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picAdd
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picAdd.Appearance = Appearance26
        Me.picAdd.BorderShadowColor = System.Drawing.Color.Empty
        Me.picAdd.Image = resources.GetObject("picAdd.Image")
        Me.picAdd.Location = New System.Drawing.Point(426, 59)
        Me.picAdd.Name = "picAdd"
        Me.picAdd.Size = New System.Drawing.Size(16, 16)
        Me.picAdd.TabIndex = 465
        Me.picAdd.Visible = False
        '
        'cmdTerminate
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.cmdTerminate.Appearance = Appearance27
        Me.cmdTerminate.BorderShadowColor = System.Drawing.Color.Empty
        Me.cmdTerminate.Image = resources.GetObject("cmdTerminate.Image")
        Me.cmdTerminate.Location = New System.Drawing.Point(446, 59)
        Me.cmdTerminate.Name = "cmdTerminate"
        Me.cmdTerminate.Size = New System.Drawing.Size(16, 16)
        Me.cmdTerminate.TabIndex = 467
        Me.cmdTerminate.Visible = False
        '
        'lblFixedMonthHelp
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Appearance28.TextHAlignAsString = "Left"
        Appearance28.TextVAlignAsString = "Middle"
        Me.lblFixedMonthHelp.Appearance = Appearance28
        Me.lblFixedMonthHelp.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFixedMonthHelp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFixedMonthHelp.Location = New System.Drawing.Point(216, 184)
        Me.lblFixedMonthHelp.Name = "lblFixedMonthHelp"
        Me.lblFixedMonthHelp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFixedMonthHelp.Size = New System.Drawing.Size(184, 22)
        Me.lblFixedMonthHelp.TabIndex = 468
        Me.lblFixedMonthHelp.Text = "Enter 30 for a full month"
        '
        'lblPrev
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.DimGray
        Me.lblPrev.Appearance = Appearance29
        Me.lblPrev.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPrev.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrev.Location = New System.Drawing.Point(104, 88)
        Me.lblPrev.Name = "lblPrev"
        Me.lblPrev.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPrev.Size = New System.Drawing.Size(40, 22)
        Me.lblPrev.TabIndex = 3
        Me.lblPrev.Text = "Prev"
        Me.lblPrev.Visible = False
        '
        'nmPrev
        '
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance30.ForeColor = System.Drawing.Color.Black
        Appearance30.TextHAlignAsString = "Right"
        Me.nmPrev.Appearance = Appearance30
        Me.nmPrev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPrev.DisplayZero = True
        Me.nmPrev.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPrev.ForeColor = System.Drawing.Color.Black
        Me.nmPrev.Location = New System.Drawing.Point(104, 112)
        Me.nmPrev.MaxValue = 9999.99R
        Me.nmPrev.MinValue = 0.0R
        Me.nmPrev.Name = "nmPrev"
        Me.nmPrev.Size = New System.Drawing.Size(40, 22)
        Me.nmPrev.TabIndex = 3
        Me.nmPrev.Text = "0"
        Me.nmPrev.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmPrev.Visible = False
        '
        'nmWk1
        '
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance31.ForeColor = System.Drawing.Color.Black
        Appearance31.TextHAlignAsString = "Right"
        Me.nmWk1.Appearance = Appearance31
        Me.nmWk1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmWk1.DisplayZero = True
        Me.nmWk1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmWk1.ForeColor = System.Drawing.Color.Black
        Me.nmWk1.Location = New System.Drawing.Point(154, 112)
        Me.nmWk1.MaxValue = 9999.99R
        Me.nmWk1.MinValue = 0.0R
        Me.nmWk1.Name = "nmWk1"
        Me.nmWk1.Size = New System.Drawing.Size(40, 22)
        Me.nmWk1.TabIndex = 4
        Me.nmWk1.Text = "0"
        Me.nmWk1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmWk1.Visible = False
        '
        'nmWk2
        '
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance32.ForeColor = System.Drawing.Color.Black
        Appearance32.TextHAlignAsString = "Right"
        Me.nmWk2.Appearance = Appearance32
        Me.nmWk2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmWk2.DisplayZero = True
        Me.nmWk2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmWk2.ForeColor = System.Drawing.Color.Black
        Me.nmWk2.Location = New System.Drawing.Point(204, 112)
        Me.nmWk2.MaxValue = 9999.99R
        Me.nmWk2.MinValue = 0.0R
        Me.nmWk2.Name = "nmWk2"
        Me.nmWk2.Size = New System.Drawing.Size(40, 22)
        Me.nmWk2.TabIndex = 5
        Me.nmWk2.Text = "0"
        Me.nmWk2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmWk2.Visible = False
        '
        'nmWk3
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance33.ForeColor = System.Drawing.Color.Black
        Appearance33.TextHAlignAsString = "Right"
        Me.nmWk3.Appearance = Appearance33
        Me.nmWk3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmWk3.DisplayZero = True
        Me.nmWk3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmWk3.ForeColor = System.Drawing.Color.Black
        Me.nmWk3.Location = New System.Drawing.Point(254, 112)
        Me.nmWk3.MaxValue = 9999.99R
        Me.nmWk3.MinValue = 0.0R
        Me.nmWk3.Name = "nmWk3"
        Me.nmWk3.Size = New System.Drawing.Size(40, 22)
        Me.nmWk3.TabIndex = 6
        Me.nmWk3.Text = "0"
        Me.nmWk3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmWk3.Visible = False
        '
        'nmWk4
        '
        Appearance34.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance34.ForeColor = System.Drawing.Color.Black
        Appearance34.TextHAlignAsString = "Right"
        Me.nmWk4.Appearance = Appearance34
        Me.nmWk4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmWk4.DisplayZero = True
        Me.nmWk4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmWk4.ForeColor = System.Drawing.Color.Black
        Me.nmWk4.Location = New System.Drawing.Point(304, 112)
        Me.nmWk4.MaxValue = 9999.99R
        Me.nmWk4.MinValue = 0.0R
        Me.nmWk4.Name = "nmWk4"
        Me.nmWk4.Size = New System.Drawing.Size(40, 22)
        Me.nmWk4.TabIndex = 7
        Me.nmWk4.Text = "0"
        Me.nmWk4.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmWk4.Visible = False
        '
        'nmWk5
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance35.ForeColor = System.Drawing.Color.Black
        Appearance35.TextHAlignAsString = "Right"
        Me.nmWk5.Appearance = Appearance35
        Me.nmWk5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmWk5.DisplayZero = True
        Me.nmWk5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmWk5.ForeColor = System.Drawing.Color.Black
        Me.nmWk5.Location = New System.Drawing.Point(354, 112)
        Me.nmWk5.MaxValue = 9999.99R
        Me.nmWk5.MinValue = 0.0R
        Me.nmWk5.Name = "nmWk5"
        Me.nmWk5.Size = New System.Drawing.Size(40, 22)
        Me.nmWk5.TabIndex = 8
        Me.nmWk5.Text = "0"
        Me.nmWk5.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmWk5.Visible = False
        '
        'nmWk6
        '
        Appearance36.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance36.ForeColor = System.Drawing.Color.Black
        Appearance36.TextHAlignAsString = "Right"
        Me.nmWk6.Appearance = Appearance36
        Me.nmWk6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmWk6.DisplayZero = True
        Me.nmWk6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmWk6.ForeColor = System.Drawing.Color.Black
        Me.nmWk6.Location = New System.Drawing.Point(404, 112)
        Me.nmWk6.MaxValue = 9999.99R
        Me.nmWk6.MinValue = 0.0R
        Me.nmWk6.Name = "nmWk6"
        Me.nmWk6.Size = New System.Drawing.Size(40, 22)
        Me.nmWk6.TabIndex = 9
        Me.nmWk6.Text = "0"
        Me.nmWk6.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmWk6.Visible = False
        '
        'nmOvertimeHours
        '
        Appearance37.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance37.ForeColor = System.Drawing.Color.Black
        Appearance37.TextHAlignAsString = "Right"
        Me.nmOvertimeHours.Appearance = Appearance37
        Me.nmOvertimeHours.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmOvertimeHours.DisplayZero = True
        Me.nmOvertimeHours.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmOvertimeHours.ForeColor = System.Drawing.Color.Black
        Me.nmOvertimeHours.Location = New System.Drawing.Point(152, 144)
        Me.nmOvertimeHours.MaxValue = 9999.99R
        Me.nmOvertimeHours.MinValue = 0.0R
        Me.nmOvertimeHours.Name = "nmOvertimeHours"
        Me.nmOvertimeHours.Size = New System.Drawing.Size(56, 22)
        Me.nmOvertimeHours.TabIndex = 10
        Me.nmOvertimeHours.Text = "0"
        Me.nmOvertimeHours.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'nmBonusHours
        '
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance38.ForeColor = System.Drawing.Color.Black
        Appearance38.TextHAlignAsString = "Right"
        Me.nmBonusHours.Appearance = Appearance38
        Me.nmBonusHours.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmBonusHours.DisplayZero = True
        Me.nmBonusHours.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmBonusHours.ForeColor = System.Drawing.Color.Black
        Me.nmBonusHours.Location = New System.Drawing.Point(152, 216)
        Me.nmBonusHours.MaxValue = 9999.99R
        Me.nmBonusHours.MinValue = 0.0R
        Me.nmBonusHours.Name = "nmBonusHours"
        Me.nmBonusHours.Size = New System.Drawing.Size(56, 22)
        Me.nmBonusHours.TabIndex = 12
        Me.nmBonusHours.Text = "0"
        Me.nmBonusHours.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'nmHours
        '
        Appearance39.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance39.ForeColor = System.Drawing.Color.Black
        Appearance39.TextHAlignAsString = "Right"
        Me.nmHours.Appearance = Appearance39
        Me.nmHours.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmHours.DisplayZero = True
        Me.nmHours.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmHours.ForeColor = System.Drawing.Color.Black
        Me.nmHours.Location = New System.Drawing.Point(152, 88)
        Me.nmHours.MaxValue = 9999.99R
        Me.nmHours.MinValue = 0.0R
        Me.nmHours.Name = "nmHours"
        Me.nmHours.Size = New System.Drawing.Size(56, 22)
        Me.nmHours.TabIndex = 2
        Me.nmHours.Text = "0"
        Me.nmHours.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'frmPayrollPayEntry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(466, 454)
        Me.Controls.Add(Me.nmBonusHours)
        Me.Controls.Add(Me.nmOvertimeHours)
        Me.Controls.Add(Me.nmWk6)
        Me.Controls.Add(Me.nmWk5)
        Me.Controls.Add(Me.nmWk4)
        Me.Controls.Add(Me.nmWk3)
        Me.Controls.Add(Me.nmWk2)
        Me.Controls.Add(Me.nmWk1)
        Me.Controls.Add(Me.nmPrev)
        Me.Controls.Add(Me.lblPrev)
        Me.Controls.Add(Me.lblFixedMonthHelp)
        Me.Controls.Add(Me.cmdTerminate)
        Me.Controls.Add(Me.picAdd)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.lblDaysWorked)
        Me.Controls.Add(Me.nmDaysWorked)
        Me.Controls.Add(Me.lblWk6)
        Me.Controls.Add(Me.lblWk5)
        Me.Controls.Add(Me.lblWk4)
        Me.Controls.Add(Me.lblWk3)
        Me.Controls.Add(Me.lblWk2)
        Me.Controls.Add(Me.lblWk1)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.nmBonusAmount)
        Me.Controls.Add(Me.lblJobAssignments)
        Me.Controls.Add(Me.cmbJobAssignments)
        Me.Controls.Add(Me.lblOvertimeHours)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.nmHours)
        Me.Controls.Add(Me.lblBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPayrollPayEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pay Entry"
        CType(Me.nmBonusAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJobAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDaysWorked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWk2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWk3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWk4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWk5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWk6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmOvertimeHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmBonusHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblJobAssignments As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbJobAssignments As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblOvertimeHours As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHours As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UcAccountFind1 As appLockdown.ucAccountFind
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents nmBonusAmount As appLockdown.ucIntegerEdit
    Friend WithEvents nmDaysWorked As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWk1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWk2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWk3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWk4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWk5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWk6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDaysWorked As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents picAdd As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmdTerminate As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblFixedMonthHelp As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrev As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPrev As appLockdown.ucDecimalEdit
    Friend WithEvents nmWk1 As appLockdown.ucDecimalEdit
    Friend WithEvents nmWk2 As appLockdown.ucDecimalEdit
    Friend WithEvents nmWk3 As appLockdown.ucDecimalEdit
    Friend WithEvents nmWk4 As appLockdown.ucDecimalEdit
    Friend WithEvents nmWk5 As appLockdown.ucDecimalEdit
    Friend WithEvents nmWk6 As appLockdown.ucDecimalEdit
    Friend WithEvents nmOvertimeHours As appLockdown.ucDecimalEdit
    Friend WithEvents nmBonusHours As appLockdown.ucDecimalEdit
    Friend WithEvents nmHours As appLockdown.ucDecimalEdit
End Class
