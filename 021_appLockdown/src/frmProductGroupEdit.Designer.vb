<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductGroupEdit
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
    Friend WithEvents lblCollectPriority As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCollectPercent As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFundName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbGroups As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmMinItemCode As Global.appLockdown.ucIntegerEdit
    Friend WithEvents nmPrintPriority As Global.appLockdown.ucIntegerEdit
    Friend WithEvents txtGroupName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nmOrderPriority As Global.appLockdown.ucIntegerEdit
    Friend WithEvents nmMaxItemCode As Global.appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.nmMinItemCode = New Global.appLockdown.ucIntegerEdit()
        Me.lblCollectPriority = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPrintPriority = New Global.appLockdown.ucIntegerEdit()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtGroupName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCollectPercent = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFundName = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbGroups = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.nmOrderPriority = New Global.appLockdown.ucIntegerEdit()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmMaxItemCode = New Global.appLockdown.ucIntegerEdit()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.nmMinItemCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPrintPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmOrderPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMaxItemCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nmMinItemCode
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.Black
        Appearance11.TextHAlignAsString = "Right"
        Me.nmMinItemCode.Appearance = Appearance11
        Me.nmMinItemCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMinItemCode.CurrencyDisplay = False
        Me.nmMinItemCode.DisplayZero = True
        Me.nmMinItemCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMinItemCode.ForeColor = System.Drawing.Color.Black
        Me.nmMinItemCode.Location = New System.Drawing.Point(152, 160)
        Me.nmMinItemCode.MaxValue = 9999999.0R
        Me.nmMinItemCode.MinValue = 0R
        Me.nmMinItemCode.Name = "nmMinItemCode"
        Me.nmMinItemCode.Size = New System.Drawing.Size(264, 22)
        Me.nmMinItemCode.TabIndex = 205
        Me.nmMinItemCode.Text = "0"
        Me.nmMinItemCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMinItemCode.Value = CType(0, Long)
        '
        'lblCollectPriority
        '
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.lblCollectPriority.Appearance = Appearance15
        Me.lblCollectPriority.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCollectPriority.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollectPriority.Location = New System.Drawing.Point(32, 160)
        Me.lblCollectPriority.Name = "lblCollectPriority"
        Me.lblCollectPriority.Size = New System.Drawing.Size(112, 24)
        Me.lblCollectPriority.TabIndex = 216
        Me.lblCollectPriority.Text = "Min Item Code:"
        '
        'nmPrintPriority
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.Black
        Appearance3.TextHAlignAsString = "Right"
        Me.nmPrintPriority.Appearance = Appearance3
        Me.nmPrintPriority.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPrintPriority.CurrencyDisplay = False
        Me.nmPrintPriority.DisplayZero = True
        Me.nmPrintPriority.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPrintPriority.ForeColor = System.Drawing.Color.Black
        Me.nmPrintPriority.Location = New System.Drawing.Point(152, 112)
        Me.nmPrintPriority.MaxValue = 100.0R
        Me.nmPrintPriority.MinValue = 0R
        Me.nmPrintPriority.Name = "nmPrintPriority"
        Me.nmPrintPriority.Size = New System.Drawing.Size(264, 22)
        Me.nmPrintPriority.TabIndex = 204
        Me.nmPrintPriority.Text = "0"
        Me.nmPrintPriority.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPrintPriority.Value = CType(0, Long)
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance1.Image = My.Resources.Resources.help2_24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.[Default]
        Me.cmdHelp.Appearance = Appearance1
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(184, 264)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 214
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.[Default]
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(328, 264)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 208
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.Image = My.Resources.Resources.check24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.[Default]
        Me.cmdSave.Appearance = Appearance4
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(32, 264)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 207
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance16
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 32)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel2.TabIndex = 212
        Me.UltraLabel2.Text = "Pick a Group:"
        '
        'txtGroupName
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtGroupName.Appearance = Appearance5
        Me.txtGroupName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtGroupName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroupName.Location = New System.Drawing.Point(152, 88)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(264, 22)
        Me.txtGroupName.TabIndex = 202
        Me.txtGroupName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCollectPercent
        '
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.lblCollectPercent.Appearance = Appearance6
        Me.lblCollectPercent.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCollectPercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollectPercent.Location = New System.Drawing.Point(32, 112)
        Me.lblCollectPercent.Name = "lblCollectPercent"
        Me.lblCollectPercent.Size = New System.Drawing.Size(104, 24)
        Me.lblCollectPercent.TabIndex = 211
        Me.lblCollectPercent.Text = "Print Priority:"
        '
        'lblFundName
        '
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Me.lblFundName.Appearance = Appearance22
        Me.lblFundName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFundName.Location = New System.Drawing.Point(32, 88)
        Me.lblFundName.Name = "lblFundName"
        Me.lblFundName.Size = New System.Drawing.Size(104, 24)
        Me.lblFundName.TabIndex = 210
        Me.lblFundName.Text = "Group Name:"
        '
        'UltraLabel1
        '
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance17
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(456, 318)
        Me.UltraLabel1.TabIndex = 219
        '
        'cmbGroups
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbGroups.Appearance = Appearance8
        Me.cmbGroups.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance7.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.cmbGroups.ButtonAppearance = Appearance7
        Me.cmbGroups.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbGroups.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGroups.Location = New System.Drawing.Point(152, 32)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(264, 25)
        Me.cmbGroups.TabIndex = 220
        Me.cmbGroups.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'nmOrderPriority
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.Black
        Appearance9.TextHAlignAsString = "Right"
        Me.nmOrderPriority.Appearance = Appearance9
        Me.nmOrderPriority.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmOrderPriority.CurrencyDisplay = False
        Me.nmOrderPriority.DisplayZero = True
        Me.nmOrderPriority.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmOrderPriority.ForeColor = System.Drawing.Color.Black
        Me.nmOrderPriority.Location = New System.Drawing.Point(152, 136)
        Me.nmOrderPriority.MaxValue = 100.0R
        Me.nmOrderPriority.MinValue = 0R
        Me.nmOrderPriority.Name = "nmOrderPriority"
        Me.nmOrderPriority.Size = New System.Drawing.Size(264, 22)
        Me.nmOrderPriority.TabIndex = 221
        Me.nmOrderPriority.Text = "0"
        Me.nmOrderPriority.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmOrderPriority.Value = CType(0, Long)
        '
        'UltraLabel5
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel5.Appearance = Appearance10
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(32, 136)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel5.TabIndex = 222
        Me.UltraLabel5.Text = "Order Priority:"
        '
        'nmMaxItemCode
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.Black
        Appearance13.TextHAlignAsString = "Right"
        Me.nmMaxItemCode.Appearance = Appearance13
        Me.nmMaxItemCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMaxItemCode.CurrencyDisplay = False
        Me.nmMaxItemCode.DisplayZero = True
        Me.nmMaxItemCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMaxItemCode.ForeColor = System.Drawing.Color.Black
        Me.nmMaxItemCode.Location = New System.Drawing.Point(152, 184)
        Me.nmMaxItemCode.MaxValue = 9999999.0R
        Me.nmMaxItemCode.MinValue = 0R
        Me.nmMaxItemCode.Name = "nmMaxItemCode"
        Me.nmMaxItemCode.Size = New System.Drawing.Size(264, 22)
        Me.nmMaxItemCode.TabIndex = 223
        Me.nmMaxItemCode.Text = "0"
        Me.nmMaxItemCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMaxItemCode.Value = CType(0, Long)
        '
        'UltraLabel6
        '
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance14
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(32, 184)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel6.TabIndex = 224
        Me.UltraLabel6.Text = "Max Item Code:"
        '
        'UltraLabel3
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Appearance12.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance12
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(32, 224)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(392, 24)
        Me.UltraLabel3.TabIndex = 225
        Me.UltraLabel3.Text = "All changes must be made at warehouse and customer site."
        '
        'frmProductGroupEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 318)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.nmMaxItemCode)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.nmOrderPriority)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmbGroups)
        Me.Controls.Add(Me.nmMinItemCode)
        Me.Controls.Add(Me.lblCollectPriority)
        Me.Controls.Add(Me.nmPrintPriority)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.txtGroupName)
        Me.Controls.Add(Me.lblCollectPercent)
        Me.Controls.Add(Me.lblFundName)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "frmProductGroupEdit"
        Me.Text = "Product Groups"
        CType(Me.nmMinItemCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPrintPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmOrderPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMaxItemCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
