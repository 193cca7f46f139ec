<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCheckDesigner
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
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
    <System.Diagnostics.DebuggerStepThrough()> _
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
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCheckDesigner))
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl424324 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.layout1 = New Infragistics.Win.Misc.UltraLabel()
        Me.layout2 = New Infragistics.Win.Misc.UltraLabel()
        Me.layout3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPayTo3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmount3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmount1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmount2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPayTo1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPayTo2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmountInWords = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDateLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDate1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDate2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDateLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmountLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmountLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDate3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtMemo1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtMemo2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtMemo3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMemoLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMemoLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidToLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidToLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidByLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidByLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidBy2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidBy1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdReset = New Infragistics.Win.Misc.UltraButton()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.lnkExportUnitTest = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdReAddFields = New Infragistics.Win.Misc.UltraButton()
        Me.cmdRemoveControl = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCopy = New Infragistics.Win.Misc.UltraButton()
        Me.pnlAddControl = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbStyle = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbFont = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmdAdd = New Infragistics.Win.Misc.UltraButton()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdAddText = New Infragistics.Win.Misc.UltraButton()
        Me.lblSignatureLine = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBankInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAccountInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMicrCheckNum = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMicrAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMicrRouting = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCheckNumber2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCheckNumber1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbFormat = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.picLogo = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picSignature = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.Fill_Panel.SuspendLayout()
        Me.pnlAddControl.SuspendLayout()
        CType(Me.cmbStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl424324
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.lbl424324.Appearance = Appearance1
        Me.lbl424324.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl424324.Location = New System.Drawing.Point(0, 0)
        Me.lbl424324.Name = "lbl424324"
        Me.lbl424324.Size = New System.Drawing.Size(1024, 527)
        Me.lbl424324.TabIndex = 229
        Me.lbl424324.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.Resources.check24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance2
        Me.cmdSave.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(52, 479)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 248
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = My.Resources.Resources.help2_24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance3
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(324, 479)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 247
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = My.Resources.Resources.delete24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance4
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(460, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 246
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = My.Resources.Resources.printer24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance5
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(188, 479)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 245
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'layout1
        '
        Me.layout1.BackColorInternal = System.Drawing.Color.White
        Me.layout1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.layout1.Location = New System.Drawing.Point(112, 8)
        Me.layout1.Name = "layout1"
        Me.layout1.Size = New System.Drawing.Size(384, 144)
        Me.layout1.TabIndex = 249
        '
        'layout2
        '
        Me.layout2.BackColorInternal = System.Drawing.Color.White
        Me.layout2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.layout2.Location = New System.Drawing.Point(112, 152)
        Me.layout2.Name = "layout2"
        Me.layout2.Size = New System.Drawing.Size(384, 144)
        Me.layout2.TabIndex = 250
        '
        'layout3
        '
        Me.layout3.BackColorInternal = System.Drawing.Color.White
        Me.layout3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.layout3.Location = New System.Drawing.Point(112, 296)
        Me.layout3.Name = "layout3"
        Me.layout3.Size = New System.Drawing.Size(384, 144)
        Me.layout3.TabIndex = 251
        '
        'lblPayTo3
        '
        Appearance6.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblPayTo3.Appearance = Appearance6
        Me.lblPayTo3.BackColorInternal = System.Drawing.Color.White
        Me.lblPayTo3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblPayTo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayTo3.Location = New System.Drawing.Point(212, 352)
        Me.lblPayTo3.Name = "lblPayTo3"
        Me.lblPayTo3.Size = New System.Drawing.Size(190, 10)
        Me.lblPayTo3.TabIndex = 252
        Me.lblPayTo3.Text = "PAYABLE TO"
        '
        'lblAmount3
        '
        Appearance7.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblAmount3.Appearance = Appearance7
        Me.lblAmount3.BackColorInternal = System.Drawing.Color.White
        Me.lblAmount3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblAmount3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount3.Location = New System.Drawing.Point(212, 368)
        Me.lblAmount3.Name = "lblAmount3"
        Me.lblAmount3.Size = New System.Drawing.Size(50, 10)
        Me.lblAmount3.TabIndex = 253
        Me.lblAmount3.Text = "$22.00"
        '
        'lblAmount1
        '
        Appearance8.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblAmount1.Appearance = Appearance8
        Me.lblAmount1.BackColorInternal = System.Drawing.Color.White
        Me.lblAmount1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblAmount1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount1.Location = New System.Drawing.Point(212, 232)
        Me.lblAmount1.Name = "lblAmount1"
        Me.lblAmount1.Size = New System.Drawing.Size(50, 10)
        Me.lblAmount1.TabIndex = 254
        Me.lblAmount1.Text = "$22.00"
        '
        'lblAmount2
        '
        Appearance9.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblAmount2.Appearance = Appearance9
        Me.lblAmount2.BackColorInternal = System.Drawing.Color.White
        Me.lblAmount2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblAmount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount2.Location = New System.Drawing.Point(428, 64)
        Me.lblAmount2.Name = "lblAmount2"
        Me.lblAmount2.Size = New System.Drawing.Size(36, 10)
        Me.lblAmount2.TabIndex = 255
        Me.lblAmount2.Text = "$22.00"
        '
        'lblPayTo1
        '
        Appearance10.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblPayTo1.Appearance = Appearance10
        Me.lblPayTo1.BackColorInternal = System.Drawing.Color.White
        Me.lblPayTo1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblPayTo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayTo1.Location = New System.Drawing.Point(156, 56)
        Me.lblPayTo1.Name = "lblPayTo1"
        Me.lblPayTo1.Size = New System.Drawing.Size(190, 10)
        Me.lblPayTo1.TabIndex = 256
        Me.lblPayTo1.Text = "PAYABLE TO"
        '
        'lblPayTo2
        '
        Appearance11.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblPayTo2.Appearance = Appearance11
        Me.lblPayTo2.BackColorInternal = System.Drawing.Color.White
        Me.lblPayTo2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblPayTo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayTo2.Location = New System.Drawing.Point(212, 216)
        Me.lblPayTo2.Name = "lblPayTo2"
        Me.lblPayTo2.Size = New System.Drawing.Size(190, 10)
        Me.lblPayTo2.TabIndex = 257
        Me.lblPayTo2.Text = "PAYABLE TO"
        '
        'lblAmountInWords
        '
        Appearance12.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblAmountInWords.Appearance = Appearance12
        Me.lblAmountInWords.BackColorInternal = System.Drawing.Color.White
        Me.lblAmountInWords.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblAmountInWords.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountInWords.Location = New System.Drawing.Point(156, 80)
        Me.lblAmountInWords.Name = "lblAmountInWords"
        Me.lblAmountInWords.Size = New System.Drawing.Size(248, 10)
        Me.lblAmountInWords.TabIndex = 258
        Me.lblAmountInWords.Text = " Two hundred twenty-two dollars and 00/100*****"
        '
        'lblDateLabel1
        '
        Appearance13.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblDateLabel1.Appearance = Appearance13
        Me.lblDateLabel1.BackColorInternal = System.Drawing.Color.White
        Me.lblDateLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblDateLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateLabel1.Location = New System.Drawing.Point(156, 224)
        Me.lblDateLabel1.Name = "lblDateLabel1"
        Me.lblDateLabel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDateLabel1.Size = New System.Drawing.Size(56, 10)
        Me.lblDateLabel1.TabIndex = 259
        Me.lblDateLabel1.Text = "Date:"
        '
        'lblDate1
        '
        Appearance14.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblDate1.Appearance = Appearance14
        Me.lblDate1.BackColorInternal = System.Drawing.Color.White
        Me.lblDate1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate1.Location = New System.Drawing.Point(212, 224)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(50, 10)
        Me.lblDate1.TabIndex = 260
        Me.lblDate1.Text = "12/31/04"
        '
        'lblDate2
        '
        Appearance15.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblDate2.Appearance = Appearance15
        Me.lblDate2.BackColorInternal = System.Drawing.Color.White
        Me.lblDate2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblDate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate2.Location = New System.Drawing.Point(212, 360)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(50, 10)
        Me.lblDate2.TabIndex = 262
        Me.lblDate2.Text = "12/31/04"
        '
        'lblDateLabel2
        '
        Appearance16.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblDateLabel2.Appearance = Appearance16
        Me.lblDateLabel2.BackColorInternal = System.Drawing.Color.White
        Me.lblDateLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblDateLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateLabel2.Location = New System.Drawing.Point(156, 360)
        Me.lblDateLabel2.Name = "lblDateLabel2"
        Me.lblDateLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDateLabel2.Size = New System.Drawing.Size(56, 10)
        Me.lblDateLabel2.TabIndex = 261
        Me.lblDateLabel2.Text = "Date:"
        '
        'lblAmountLabel1
        '
        Appearance17.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblAmountLabel1.Appearance = Appearance17
        Me.lblAmountLabel1.BackColorInternal = System.Drawing.Color.White
        Me.lblAmountLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblAmountLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountLabel1.Location = New System.Drawing.Point(156, 232)
        Me.lblAmountLabel1.Name = "lblAmountLabel1"
        Me.lblAmountLabel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAmountLabel1.Size = New System.Drawing.Size(56, 10)
        Me.lblAmountLabel1.TabIndex = 263
        Me.lblAmountLabel1.Text = "Amount:"
        '
        'lblAmountLabel2
        '
        Appearance18.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblAmountLabel2.Appearance = Appearance18
        Me.lblAmountLabel2.BackColorInternal = System.Drawing.Color.White
        Me.lblAmountLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblAmountLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountLabel2.Location = New System.Drawing.Point(156, 368)
        Me.lblAmountLabel2.Name = "lblAmountLabel2"
        Me.lblAmountLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAmountLabel2.Size = New System.Drawing.Size(56, 10)
        Me.lblAmountLabel2.TabIndex = 264
        Me.lblAmountLabel2.Text = "Amount:"
        '
        'lblDate3
        '
        Appearance19.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblDate3.Appearance = Appearance19
        Me.lblDate3.BackColorInternal = System.Drawing.Color.White
        Me.lblDate3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblDate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate3.Location = New System.Drawing.Point(428, 32)
        Me.lblDate3.Name = "lblDate3"
        Me.lblDate3.Size = New System.Drawing.Size(50, 10)
        Me.lblDate3.TabIndex = 265
        Me.lblDate3.Text = "12/31/04"
        '
        'txtMemo1
        '
        Appearance20.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.txtMemo1.Appearance = Appearance20
        Me.txtMemo1.BackColorInternal = System.Drawing.Color.White
        Me.txtMemo1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMemo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemo1.Location = New System.Drawing.Point(156, 112)
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.Size = New System.Drawing.Size(176, 24)
        Me.txtMemo1.TabIndex = 266
        Me.txtMemo1.Text = "MEMO LINES FOR COMMENTS AT TIME OF CHECK DISBURSE"
        '
        'txtMemo2
        '
        Appearance21.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.txtMemo2.Appearance = Appearance21
        Me.txtMemo2.BackColorInternal = System.Drawing.Color.White
        Me.txtMemo2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMemo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemo2.Location = New System.Drawing.Point(212, 240)
        Me.txtMemo2.Name = "txtMemo2"
        Me.txtMemo2.Size = New System.Drawing.Size(176, 24)
        Me.txtMemo2.TabIndex = 267
        Me.txtMemo2.Text = "MEMO LINES FOR COMMENTS AT TIME OF CHECK DISBURSE"
        '
        'txtMemo3
        '
        Appearance22.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.txtMemo3.Appearance = Appearance22
        Me.txtMemo3.BackColorInternal = System.Drawing.Color.White
        Me.txtMemo3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMemo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemo3.Location = New System.Drawing.Point(212, 376)
        Me.txtMemo3.Name = "txtMemo3"
        Me.txtMemo3.Size = New System.Drawing.Size(176, 24)
        Me.txtMemo3.TabIndex = 268
        Me.txtMemo3.Text = "MEMO LINES FOR COMMENTS AT TIME OF CHECK DISBURSE"
        '
        'lblMemoLabel1
        '
        Appearance23.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblMemoLabel1.Appearance = Appearance23
        Me.lblMemoLabel1.BackColorInternal = System.Drawing.Color.White
        Me.lblMemoLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblMemoLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemoLabel1.Location = New System.Drawing.Point(156, 376)
        Me.lblMemoLabel1.Name = "lblMemoLabel1"
        Me.lblMemoLabel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMemoLabel1.Size = New System.Drawing.Size(56, 10)
        Me.lblMemoLabel1.TabIndex = 269
        Me.lblMemoLabel1.Text = "Memo:"
        '
        'lblMemoLabel2
        '
        Appearance24.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblMemoLabel2.Appearance = Appearance24
        Me.lblMemoLabel2.BackColorInternal = System.Drawing.Color.White
        Me.lblMemoLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblMemoLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemoLabel2.Location = New System.Drawing.Point(156, 240)
        Me.lblMemoLabel2.Name = "lblMemoLabel2"
        Me.lblMemoLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMemoLabel2.Size = New System.Drawing.Size(56, 10)
        Me.lblMemoLabel2.TabIndex = 270
        Me.lblMemoLabel2.Text = "Memo:"
        '
        'lblPaidToLabel1
        '
        Appearance25.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblPaidToLabel1.Appearance = Appearance25
        Me.lblPaidToLabel1.BackColorInternal = System.Drawing.Color.White
        Me.lblPaidToLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblPaidToLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidToLabel1.Location = New System.Drawing.Point(156, 352)
        Me.lblPaidToLabel1.Name = "lblPaidToLabel1"
        Me.lblPaidToLabel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPaidToLabel1.Size = New System.Drawing.Size(56, 10)
        Me.lblPaidToLabel1.TabIndex = 271
        Me.lblPaidToLabel1.Text = "Paid To:"
        '
        'lblPaidToLabel2
        '
        Appearance26.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblPaidToLabel2.Appearance = Appearance26
        Me.lblPaidToLabel2.BackColorInternal = System.Drawing.Color.White
        Me.lblPaidToLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblPaidToLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidToLabel2.Location = New System.Drawing.Point(156, 216)
        Me.lblPaidToLabel2.Name = "lblPaidToLabel2"
        Me.lblPaidToLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPaidToLabel2.Size = New System.Drawing.Size(56, 10)
        Me.lblPaidToLabel2.TabIndex = 272
        Me.lblPaidToLabel2.Text = "Paid To:"
        '
        'lblPaidByLabel1
        '
        Appearance27.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblPaidByLabel1.Appearance = Appearance27
        Me.lblPaidByLabel1.BackColorInternal = System.Drawing.Color.White
        Me.lblPaidByLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblPaidByLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidByLabel1.Location = New System.Drawing.Point(156, 208)
        Me.lblPaidByLabel1.Name = "lblPaidByLabel1"
        Me.lblPaidByLabel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPaidByLabel1.Size = New System.Drawing.Size(56, 10)
        Me.lblPaidByLabel1.TabIndex = 273
        Me.lblPaidByLabel1.Text = "Paid By:"
        '
        'lblPaidByLabel2
        '
        Appearance28.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblPaidByLabel2.Appearance = Appearance28
        Me.lblPaidByLabel2.BackColorInternal = System.Drawing.Color.White
        Me.lblPaidByLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblPaidByLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidByLabel2.Location = New System.Drawing.Point(156, 344)
        Me.lblPaidByLabel2.Name = "lblPaidByLabel2"
        Me.lblPaidByLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPaidByLabel2.Size = New System.Drawing.Size(56, 10)
        Me.lblPaidByLabel2.TabIndex = 274
        Me.lblPaidByLabel2.Text = "Paid By:"
        '
        'lblPaidBy2
        '
        Appearance29.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblPaidBy2.Appearance = Appearance29
        Me.lblPaidBy2.BackColorInternal = System.Drawing.Color.White
        Me.lblPaidBy2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblPaidBy2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidBy2.Location = New System.Drawing.Point(212, 344)
        Me.lblPaidBy2.Name = "lblPaidBy2"
        Me.lblPaidBy2.Size = New System.Drawing.Size(190, 10)
        Me.lblPaidBy2.TabIndex = 275
        Me.lblPaidBy2.Text = "PAID BY"
        '
        'lblPaidBy1
        '
        Appearance30.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblPaidBy1.Appearance = Appearance30
        Me.lblPaidBy1.BackColorInternal = System.Drawing.Color.White
        Me.lblPaidBy1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblPaidBy1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidBy1.Location = New System.Drawing.Point(212, 208)
        Me.lblPaidBy1.Name = "lblPaidBy1"
        Me.lblPaidBy1.Size = New System.Drawing.Size(190, 10)
        Me.lblPaidBy1.TabIndex = 276
        Me.lblPaidBy1.Text = "PAID BY"
        '
        'cmdReset
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance31.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance31.Image = My.Resources.Resources.recycle24
        Appearance31.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdReset.Appearance = Appearance31
        Me.cmdReset.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdReset.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdReset.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdReset.Location = New System.Drawing.Point(504, 40)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(136, 40)
        Me.cmdReset.TabIndex = 277
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lnkExportUnitTest)
        Me.Fill_Panel.Controls.Add(Me.cmdReAddFields)
        Me.Fill_Panel.Controls.Add(Me.cmdRemoveControl)
        Me.Fill_Panel.Controls.Add(Me.cmdCopy)
        Me.Fill_Panel.Controls.Add(Me.pnlAddControl)
        Me.Fill_Panel.Controls.Add(Me.cmdAddText)
        Me.Fill_Panel.Controls.Add(Me.lblSignatureLine)
        Me.Fill_Panel.Controls.Add(Me.picLogo)
        Me.Fill_Panel.Controls.Add(Me.txtBankInfo)
        Me.Fill_Panel.Controls.Add(Me.txtAccountInfo)
        Me.Fill_Panel.Controls.Add(Me.lblMicrCheckNum)
        Me.Fill_Panel.Controls.Add(Me.lblMicrAccount)
        Me.Fill_Panel.Controls.Add(Me.lblMicrRouting)
        Me.Fill_Panel.Controls.Add(Me.lblCheckNumber2)
        Me.Fill_Panel.Controls.Add(Me.lblCheckNumber1)
        Me.Fill_Panel.Controls.Add(Me.picSignature)
        Me.Fill_Panel.Controls.Add(Me.cmbFormat)
        Me.Fill_Panel.Controls.Add(Me.cmdReset)
        Me.Fill_Panel.Controls.Add(Me.lblPaidBy1)
        Me.Fill_Panel.Controls.Add(Me.lblPaidBy2)
        Me.Fill_Panel.Controls.Add(Me.lblPaidByLabel2)
        Me.Fill_Panel.Controls.Add(Me.lblPaidByLabel1)
        Me.Fill_Panel.Controls.Add(Me.lblPaidToLabel2)
        Me.Fill_Panel.Controls.Add(Me.lblPaidToLabel1)
        Me.Fill_Panel.Controls.Add(Me.lblMemoLabel2)
        Me.Fill_Panel.Controls.Add(Me.lblMemoLabel1)
        Me.Fill_Panel.Controls.Add(Me.txtMemo3)
        Me.Fill_Panel.Controls.Add(Me.txtMemo2)
        Me.Fill_Panel.Controls.Add(Me.txtMemo1)
        Me.Fill_Panel.Controls.Add(Me.lblDate3)
        Me.Fill_Panel.Controls.Add(Me.lblAmountLabel2)
        Me.Fill_Panel.Controls.Add(Me.lblAmountLabel1)
        Me.Fill_Panel.Controls.Add(Me.lblDate2)
        Me.Fill_Panel.Controls.Add(Me.lblDateLabel2)
        Me.Fill_Panel.Controls.Add(Me.lblDate1)
        Me.Fill_Panel.Controls.Add(Me.lblDateLabel1)
        Me.Fill_Panel.Controls.Add(Me.lblAmountInWords)
        Me.Fill_Panel.Controls.Add(Me.lblPayTo2)
        Me.Fill_Panel.Controls.Add(Me.lblPayTo1)
        Me.Fill_Panel.Controls.Add(Me.lblAmount2)
        Me.Fill_Panel.Controls.Add(Me.lblAmount1)
        Me.Fill_Panel.Controls.Add(Me.lblAmount3)
        Me.Fill_Panel.Controls.Add(Me.lblPayTo3)
        Me.Fill_Panel.Controls.Add(Me.layout3)
        Me.Fill_Panel.Controls.Add(Me.layout2)
        Me.Fill_Panel.Controls.Add(Me.cmdSave)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.layout1)
        Me.Fill_Panel.Controls.Add(Me.lbl424324)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(1024, 527)
        Me.Fill_Panel.TabIndex = 278
        '
        'lnkExportUnitTest
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance32.TextHAlignAsString = "Right"
        Appearance32.TextVAlignAsString = "Middle"
        Me.lnkExportUnitTest.Appearance = Appearance32
        Me.lnkExportUnitTest.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkExportUnitTest.HotTrackAppearance = Appearance33
        Me.lnkExportUnitTest.Location = New System.Drawing.Point(608, 8)
        Me.lnkExportUnitTest.Name = "lnkExportUnitTest"
        Me.lnkExportUnitTest.Size = New System.Drawing.Size(112, 16)
        Me.lnkExportUnitTest.TabIndex = 314
        Me.lnkExportUnitTest.Text = "Export To Unit Test"
        Me.lnkExportUnitTest.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lnkExportUnitTest.Visible = False
        '
        'cmdReAddFields
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance34.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance34.Image = My.Resources.Resources.recycle24
        Appearance34.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdReAddFields.Appearance = Appearance34
        Me.cmdReAddFields.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdReAddFields.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdReAddFields.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReAddFields.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdReAddFields.Location = New System.Drawing.Point(808, 88)
        Me.cmdReAddFields.Name = "cmdReAddFields"
        Me.cmdReAddFields.Size = New System.Drawing.Size(148, 40)
        Me.cmdReAddFields.TabIndex = 313
        Me.cmdReAddFields.Text = "ReAdd Fields"
        Me.cmdReAddFields.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdRemoveControl
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance35.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance35.Image = My.Resources.Resources.delete24
        Appearance35.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdRemoveControl.Appearance = Appearance35
        Me.cmdRemoveControl.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdRemoveControl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveControl.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdRemoveControl.Location = New System.Drawing.Point(648, 88)
        Me.cmdRemoveControl.Name = "cmdRemoveControl"
        Me.cmdRemoveControl.Size = New System.Drawing.Size(152, 40)
        Me.cmdRemoveControl.TabIndex = 312
        Me.cmdRemoveControl.Text = "Remove Field"
        Me.cmdRemoveControl.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdCopy
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance36.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance36.Image = My.Resources.Resources.disks24
        Appearance36.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdCopy.Appearance = Appearance36
        Me.cmdCopy.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdCopy.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdCopy.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopy.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCopy.Location = New System.Drawing.Point(648, 40)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(152, 40)
        Me.cmdCopy.TabIndex = 279
        Me.cmdCopy.Text = "Copy Control"
        Me.cmdCopy.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlAddControl
        '
        Me.pnlAddControl.Controls.Add(Me.UltraLabel3)
        Me.pnlAddControl.Controls.Add(Me.UltraLabel9)
        Me.pnlAddControl.Controls.Add(Me.cmbStyle)
        Me.pnlAddControl.Controls.Add(Me.cmbFont)
        Me.pnlAddControl.Controls.Add(Me.cmdAdd)
        Me.pnlAddControl.Controls.Add(Me.RichTextBox1)
        Me.pnlAddControl.Controls.Add(Me.UltraLabel2)
        Me.pnlAddControl.Location = New System.Drawing.Point(504, 160)
        Me.pnlAddControl.Name = "pnlAddControl"
        Me.pnlAddControl.Size = New System.Drawing.Size(464, 144)
        Me.pnlAddControl.TabIndex = 311
        Me.pnlAddControl.Visible = False
        '
        'UltraLabel3
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance37.ForeColor = System.Drawing.Color.DimGray
        Appearance37.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance37
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(268, 32)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(44, 24)
        Me.UltraLabel3.TabIndex = 343
        Me.UltraLabel3.Text = "Style:"
        '
        'UltraLabel9
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance38.ForeColor = System.Drawing.Color.DimGray
        Appearance38.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance38
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(272, 8)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(40, 24)
        Me.UltraLabel9.TabIndex = 342
        Me.UltraLabel9.Text = "Font:"
        '
        'cmbStyle
        '
        Appearance39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbStyle.Appearance = Appearance39
        Me.cmbStyle.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.cmbStyle.ButtonAppearance = Appearance40
        Me.cmbStyle.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbStyle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStyle.Location = New System.Drawing.Point(312, 32)
        Me.cmbStyle.Name = "cmbStyle"
        Me.cmbStyle.Size = New System.Drawing.Size(120, 22)
        Me.cmbStyle.TabIndex = 315
        Me.cmbStyle.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbFont
        '
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFont.Appearance = Appearance41
        Me.cmbFont.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.cmbFont.ButtonAppearance = Appearance42
        Me.cmbFont.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbFont.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFont.Location = New System.Drawing.Point(312, 8)
        Me.cmbFont.Name = "cmbFont"
        Me.cmbFont.Size = New System.Drawing.Size(120, 22)
        Me.cmbFont.TabIndex = 314
        Me.cmbFont.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance43.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance43.Image = My.Resources.Resources.add24
        Appearance43.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdAdd.Appearance = Appearance43
        Me.cmdAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAdd.Location = New System.Drawing.Point(56, 88)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(104, 40)
        Me.cmdAdd.TabIndex = 312
        Me.cmdAdd.Text = "Add "
        Me.cmdAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(16, 8)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(240, 72)
        Me.RichTextBox1.TabIndex = 231
        Me.RichTextBox1.Text = "Add Text Here"
        '
        'UltraLabel2
        '
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance44
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(464, 144)
        Me.UltraLabel2.TabIndex = 230
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdAddText
        '
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance45.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance45.Image = My.Resources.Resources.add24
        Appearance45.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdAddText.Appearance = Appearance45
        Me.cmdAddText.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdAddText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddText.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAddText.Location = New System.Drawing.Point(504, 88)
        Me.cmdAddText.Name = "cmdAddText"
        Me.cmdAddText.Size = New System.Drawing.Size(136, 40)
        Me.cmdAddText.TabIndex = 310
        Me.cmdAddText.Text = "Add Text"
        Me.cmdAddText.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSignatureLine
        '
        Appearance46.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblSignatureLine.Appearance = Appearance46
        Me.lblSignatureLine.BackColorInternal = System.Drawing.Color.White
        Me.lblSignatureLine.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblSignatureLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignatureLine.Location = New System.Drawing.Point(156, 408)
        Me.lblSignatureLine.Name = "lblSignatureLine"
        Me.lblSignatureLine.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSignatureLine.Size = New System.Drawing.Size(172, 16)
        Me.lblSignatureLine.TabIndex = 309
        Me.lblSignatureLine.Text = "Sign:______________________________________________"
        '
        'txtBankInfo
        '
        Appearance47.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.txtBankInfo.Appearance = Appearance47
        Me.txtBankInfo.BackColorInternal = System.Drawing.Color.White
        Me.txtBankInfo.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBankInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankInfo.Location = New System.Drawing.Point(304, 16)
        Me.txtBankInfo.Name = "txtBankInfo"
        Me.txtBankInfo.Size = New System.Drawing.Size(104, 29)
        Me.txtBankInfo.TabIndex = 307
        Me.txtBankInfo.Text = "REGIONAL BANK" & vbCrLf & "789 FINANCIAL DR" & vbCrLf & "ANYTOWN, ST  00000"
        '
        'txtAccountInfo
        '
        Appearance48.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.txtAccountInfo.Appearance = Appearance48
        Me.txtAccountInfo.BackColorInternal = System.Drawing.Color.White
        Me.txtAccountInfo.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAccountInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountInfo.Location = New System.Drawing.Point(160, 16)
        Me.txtAccountInfo.Name = "txtAccountInfo"
        Me.txtAccountInfo.Size = New System.Drawing.Size(112, 32)
        Me.txtAccountInfo.TabIndex = 306
        Me.txtAccountInfo.Text = "PRISON NAME" & vbCrLf & "123 PRISON STREET" & vbCrLf & "ANYTOWN, ST  00000"
        '
        'lblMicrCheckNum
        '
        Appearance49.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblMicrCheckNum.Appearance = Appearance49
        Me.lblMicrCheckNum.BackColorInternal = System.Drawing.Color.White
        Me.lblMicrCheckNum.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblMicrCheckNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicrCheckNum.Location = New System.Drawing.Point(280, 138)
        Me.lblMicrCheckNum.Name = "lblMicrCheckNum"
        Me.lblMicrCheckNum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMicrCheckNum.Size = New System.Drawing.Size(48, 10)
        Me.lblMicrCheckNum.TabIndex = 305
        Me.lblMicrCheckNum.Text = "1001"
        '
        'lblMicrAccount
        '
        Appearance50.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblMicrAccount.Appearance = Appearance50
        Me.lblMicrAccount.BackColorInternal = System.Drawing.Color.White
        Me.lblMicrAccount.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblMicrAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicrAccount.Location = New System.Drawing.Point(216, 138)
        Me.lblMicrAccount.Name = "lblMicrAccount"
        Me.lblMicrAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMicrAccount.Size = New System.Drawing.Size(48, 10)
        Me.lblMicrAccount.TabIndex = 304
        Me.lblMicrAccount.Text = "123456789"
        '
        'lblMicrRouting
        '
        Appearance51.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblMicrRouting.Appearance = Appearance51
        Me.lblMicrRouting.BackColorInternal = System.Drawing.Color.White
        Me.lblMicrRouting.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblMicrRouting.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicrRouting.Location = New System.Drawing.Point(160, 138)
        Me.lblMicrRouting.Name = "lblMicrRouting"
        Me.lblMicrRouting.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMicrRouting.Size = New System.Drawing.Size(48, 10)
        Me.lblMicrRouting.TabIndex = 303
        Me.lblMicrRouting.Text = "082904030"
        '
        'lblCheckNumber2
        '
        Appearance52.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblCheckNumber2.Appearance = Appearance52
        Me.lblCheckNumber2.BackColorInternal = System.Drawing.Color.White
        Me.lblCheckNumber2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblCheckNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckNumber2.Location = New System.Drawing.Point(284, 258)
        Me.lblCheckNumber2.Name = "lblCheckNumber2"
        Me.lblCheckNumber2.Size = New System.Drawing.Size(40, 10)
        Me.lblCheckNumber2.TabIndex = 302
        Me.lblCheckNumber2.Text = "Check #1"
        '
        'lblCheckNumber1
        '
        Appearance53.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblCheckNumber1.Appearance = Appearance53
        Me.lblCheckNumber1.BackColorInternal = System.Drawing.Color.White
        Me.lblCheckNumber1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblCheckNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckNumber1.Location = New System.Drawing.Point(428, 24)
        Me.lblCheckNumber1.Name = "lblCheckNumber1"
        Me.lblCheckNumber1.Size = New System.Drawing.Size(40, 10)
        Me.lblCheckNumber1.TabIndex = 301
        Me.lblCheckNumber1.Text = "Check #1"
        '
        'cmbFormat
        '
        Appearance54.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFormat.Appearance = Appearance54
        Me.cmbFormat.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.cmbFormat.ButtonAppearance = Appearance55
        Me.cmbFormat.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbFormat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormat.Location = New System.Drawing.Point(504, 8)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(96, 22)
        Me.cmbFormat.TabIndex = 299
        Me.cmbFormat.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picLogo
        '
        Appearance56.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.picLogo.Appearance = Appearance56
        Me.picLogo.BackColor = System.Drawing.Color.White
        Me.picLogo.BorderShadowColor = System.Drawing.Color.Empty
        Me.picLogo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), Object)
        Me.picLogo.Location = New System.Drawing.Point(120, 16)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(40, 32)
        Me.picLogo.TabIndex = 308
        '
        'picSignature
        '
        Appearance57.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.picSignature.Appearance = Appearance57
        Me.picSignature.BackColor = System.Drawing.Color.White
        Me.picSignature.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSignature.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.picSignature.Image = CType(resources.GetObject("picSignature.Image"), Object)
        Me.picSignature.Location = New System.Drawing.Point(336, 88)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(152, 48)
        Me.picSignature.TabIndex = 300
        '
        'ucCheckDesigner
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucCheckDesigner"
        Me.Size = New System.Drawing.Size(1024, 527)
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        Me.pnlAddControl.ResumeLayout(False)
        Me.pnlAddControl.PerformLayout()
        CType(Me.cmbStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFormat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPayTo3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmount3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmount2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPayTo2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmountInWords As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDate1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDate2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmountLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmountLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDate3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPayTo1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMemoLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMemoLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidToLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidToLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidByLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidByLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidBy2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidBy1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMemo2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMemo3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents layout1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents layout3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMemo1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmount1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdReset As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents cmbFormat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents picSignature As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblCheckNumber1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents layout2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCheckNumber2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMicrRouting As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMicrAccount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMicrCheckNum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBankInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAccountInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picLogo As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblSignatureLine As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdAddText As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCopy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pnlAddControl As System.Windows.Forms.Panel
    Friend WithEvents cmdRemoveControl As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdReAddFields As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbStyle As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbFont As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lbl424324 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkExportUnitTest As Infragistics.Win.Misc.UltraLabel
End Class
