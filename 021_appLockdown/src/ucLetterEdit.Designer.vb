<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucLetterEdit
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
        Me.cmbLetters = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblNewFund = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.txtLetterName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblFundName = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdNewLetter = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHeaderLoad = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdFooterLoad = New Infragistics.Win.Misc.UltraButton()
        Me.chkShowDebtTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbListType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkUseDebtLimits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmMaxDebt = New ucIntegerEdit()
        Me.nmMinDebt = New ucIntegerEdit()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.rtxtHeader = New System.Windows.Forms.RichTextBox()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.rtxtFooter = New System.Windows.Forms.RichTextBox()
        Me.cmdHeaderZoom = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFooterZoom = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHeaderCut = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFooterCut = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cmbLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLetterName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowDebtTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbListType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseDebtLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMaxDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMinDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbLetters
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbLetters.Appearance = Appearance1
        Me.cmbLetters.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbLetters.ButtonAppearance = Appearance2
        Me.cmbLetters.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbLetters.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLetters.Location = New System.Drawing.Point(144, 48)
        Me.cmbLetters.Name = "cmbLetters"
        Me.cmbLetters.Size = New System.Drawing.Size(264, 25)
        Me.cmbLetters.TabIndex = 229
        Me.cmbLetters.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblNewFund
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Appearance3.TextHAlignAsString = "Center"
        Me.lblNewFund.Appearance = Appearance3
        Me.lblNewFund.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNewFund.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewFund.Location = New System.Drawing.Point(144, 80)
        Me.lblNewFund.Name = "lblNewFund"
        Me.lblNewFund.Size = New System.Drawing.Size(264, 24)
        Me.lblNewFund.TabIndex = 228
        Me.lblNewFund.Text = "Adding New Letter"
        Me.lblNewFund.Visible = False
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = My.Resources.Resources.help2_24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance4
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(256, 472)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 227
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = My.Resources.Resources.delete24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance5
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(400, 472)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 222
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.Resources.check24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance6
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(104, 472)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 221
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtLetterName
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtLetterName.Appearance = Appearance7
        Me.txtLetterName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLetterName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLetterName.Location = New System.Drawing.Point(144, 136)
        Me.txtLetterName.Name = "txtLetterName"
        Me.txtLetterName.Size = New System.Drawing.Size(264, 22)
        Me.txtLetterName.TabIndex = 220
        Me.txtLetterName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblFundName
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblFundName.Appearance = Appearance8
        Me.lblFundName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFundName.Location = New System.Drawing.Point(32, 136)
        Me.lblFundName.Name = "lblFundName"
        Me.lblFundName.Size = New System.Drawing.Size(104, 24)
        Me.lblFundName.TabIndex = 224
        Me.lblFundName.Text = "Letter Name:"
        '
        'UltraLabel5
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Appearance9.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance9
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(272, 24)
        Me.UltraLabel5.TabIndex = 231
        Me.UltraLabel5.Text = "Select the Letter"
        '
        'UltraLabel1
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel1.Appearance = Appearance10
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel1.TabIndex = 232
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdNewLetter
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance11.Image = My.Resources.Resources.document
        Me.cmdNewLetter.Appearance = Appearance11
        Me.cmdNewLetter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Popup
        Me.cmdNewLetter.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewLetter.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNewLetter.Location = New System.Drawing.Point(432, 40)
        Me.cmdNewLetter.Name = "cmdNewLetter"
        Me.cmdNewLetter.Size = New System.Drawing.Size(144, 40)
        Me.cmdNewLetter.TabIndex = 219
        Me.cmdNewLetter.Text = "New Letter"
        Me.cmdNewLetter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHeaderLoad
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance12.Image = My.Resources.Resources.folder16
        Me.cmdHeaderLoad.Appearance = Appearance12
        Me.cmdHeaderLoad.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdHeaderLoad.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.cmdHeaderLoad.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHeaderLoad.Location = New System.Drawing.Point(536, 168)
        Me.cmdHeaderLoad.Name = "cmdHeaderLoad"
        Me.cmdHeaderLoad.ShowFocusRect = False
        Me.cmdHeaderLoad.ShowOutline = False
        Me.cmdHeaderLoad.Size = New System.Drawing.Size(19, 22)
        Me.cmdHeaderLoad.TabIndex = 237
        Me.cmdHeaderLoad.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance13
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 168)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel2.TabIndex = 238
        Me.UltraLabel2.Text = "Header:"
        '
        'UltraLabel3
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance14
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(32, 288)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel3.TabIndex = 241
        Me.UltraLabel3.Text = "Footer:"
        '
        'cmdFooterLoad
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance15.Image = My.Resources.Resources.folder16
        Me.cmdFooterLoad.Appearance = Appearance15
        Me.cmdFooterLoad.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdFooterLoad.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.cmdFooterLoad.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFooterLoad.Location = New System.Drawing.Point(536, 272)
        Me.cmdFooterLoad.Name = "cmdFooterLoad"
        Me.cmdFooterLoad.ShowFocusRect = False
        Me.cmdFooterLoad.ShowOutline = False
        Me.cmdFooterLoad.Size = New System.Drawing.Size(19, 22)
        Me.cmdFooterLoad.TabIndex = 240
        Me.cmdFooterLoad.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkShowDebtTransactions
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 10.0!
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.chkShowDebtTransactions.Appearance = Appearance16
        Me.chkShowDebtTransactions.BackColor = System.Drawing.Color.White
        Me.chkShowDebtTransactions.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowDebtTransactions.Location = New System.Drawing.Point(144, 376)
        Me.chkShowDebtTransactions.Name = "chkShowDebtTransactions"
        Me.chkShowDebtTransactions.Size = New System.Drawing.Size(264, 16)
        Me.chkShowDebtTransactions.TabIndex = 242
        Me.chkShowDebtTransactions.Text = "Show Unpaid Debt Transactions:"
        '
        'cmbListType
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbListType.Appearance = Appearance17
        Me.cmbListType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbListType.ButtonAppearance = Appearance18
        Me.cmbListType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbListType.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbListType.Location = New System.Drawing.Point(144, 400)
        Me.cmbListType.Name = "cmbListType"
        Me.cmbListType.Size = New System.Drawing.Size(264, 25)
        Me.cmbListType.TabIndex = 243
        Me.cmbListType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance19.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance19
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(32, 400)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel4.TabIndex = 244
        Me.UltraLabel4.Text = "Residents:"
        '
        'UltraLabel6
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Appearance20.TextHAlignAsString = "Left"
        Me.UltraLabel6.Appearance = Appearance20
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(264, 432)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(24, 24)
        Me.UltraLabel6.TabIndex = 248
        Me.UltraLabel6.Text = "to"
        '
        'chkUseDebtLimits
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkUseDebtLimits.Appearance = Appearance21
        Me.chkUseDebtLimits.BackColor = System.Drawing.Color.White
        Me.chkUseDebtLimits.Location = New System.Drawing.Point(144, 432)
        Me.chkUseDebtLimits.Name = "chkUseDebtLimits"
        Me.chkUseDebtLimits.Size = New System.Drawing.Size(16, 20)
        Me.chkUseDebtLimits.TabIndex = 246
        '
        'nmMaxDebt
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance22.ForeColor = System.Drawing.Color.Black
        Appearance22.TextHAlignAsString = "Right"
        Me.nmMaxDebt.Appearance = Appearance22
        Me.nmMaxDebt.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMaxDebt.CurrencyDisplay = True
        Me.nmMaxDebt.DisplayZero = False
        Me.nmMaxDebt.Enabled = False
        Me.nmMaxDebt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMaxDebt.ForeColor = System.Drawing.Color.Black
        Me.nmMaxDebt.Location = New System.Drawing.Point(288, 432)
        Me.nmMaxDebt.MaxValue = 1000000.0R
        Me.nmMaxDebt.MinValue = 0R
        Me.nmMaxDebt.Name = "nmMaxDebt"
        Me.nmMaxDebt.Size = New System.Drawing.Size(80, 22)
        Me.nmMaxDebt.TabIndex = 247
        Me.nmMaxDebt.Text = "$0.00"
        Me.nmMaxDebt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMaxDebt.Value = CType(0, Long)
        '
        'nmMinDebt
        '
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance23.ForeColor = System.Drawing.Color.Black
        Appearance23.TextHAlignAsString = "Right"
        Me.nmMinDebt.Appearance = Appearance23
        Me.nmMinDebt.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMinDebt.CurrencyDisplay = True
        Me.nmMinDebt.DisplayZero = False
        Me.nmMinDebt.Enabled = False
        Me.nmMinDebt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMinDebt.ForeColor = System.Drawing.Color.Black
        Me.nmMinDebt.Location = New System.Drawing.Point(176, 432)
        Me.nmMinDebt.MaxValue = 1000000.0R
        Me.nmMinDebt.MinValue = -999999.0R
        Me.nmMinDebt.Name = "nmMinDebt"
        Me.nmMinDebt.Size = New System.Drawing.Size(80, 22)
        Me.nmMinDebt.TabIndex = 245
        Me.nmMinDebt.Text = "$0.00"
        Me.nmMinDebt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMinDebt.Value = CType(0, Long)
        '
        'UltraLabel7
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance24.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance24
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(32, 432)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel7.TabIndex = 249
        Me.UltraLabel7.Text = "Debt Between:"
        '
        'rtxtHeader
        '
        Me.rtxtHeader.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtHeader.Location = New System.Drawing.Point(145, 169)
        Me.rtxtHeader.Name = "rtxtHeader"
        Me.rtxtHeader.Size = New System.Drawing.Size(389, 94)
        Me.rtxtHeader.TabIndex = 250
        Me.rtxtHeader.Text = ""
        Me.rtxtHeader.ZoomFactor = 0.351!
        '
        'UltraLabel8
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance25.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance25.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance25
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(144, 168)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(392, 96)
        Me.UltraLabel8.TabIndex = 251
        '
        'UltraLabel9
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance26.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance26.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel9.Appearance = Appearance26
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(144, 272)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(392, 96)
        Me.UltraLabel9.TabIndex = 252
        '
        'rtxtFooter
        '
        Me.rtxtFooter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtFooter.Location = New System.Drawing.Point(146, 273)
        Me.rtxtFooter.Name = "rtxtFooter"
        Me.rtxtFooter.Size = New System.Drawing.Size(389, 94)
        Me.rtxtFooter.TabIndex = 253
        Me.rtxtFooter.Text = ""
        Me.rtxtFooter.ZoomFactor = 0.351!
        '
        'cmdHeaderZoom
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance27.Image = My.Resources.Resources.view16
        Me.cmdHeaderZoom.Appearance = Appearance27
        Me.cmdHeaderZoom.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdHeaderZoom.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.cmdHeaderZoom.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHeaderZoom.Location = New System.Drawing.Point(536, 192)
        Me.cmdHeaderZoom.Name = "cmdHeaderZoom"
        Me.cmdHeaderZoom.ShowFocusRect = False
        Me.cmdHeaderZoom.ShowOutline = False
        Me.cmdHeaderZoom.Size = New System.Drawing.Size(19, 22)
        Me.cmdHeaderZoom.TabIndex = 254
        Me.cmdHeaderZoom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdFooterZoom
        '
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance28.Image = My.Resources.Resources.view16
        Me.cmdFooterZoom.Appearance = Appearance28
        Me.cmdFooterZoom.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdFooterZoom.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.cmdFooterZoom.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFooterZoom.Location = New System.Drawing.Point(536, 296)
        Me.cmdFooterZoom.Name = "cmdFooterZoom"
        Me.cmdFooterZoom.ShowFocusRect = False
        Me.cmdFooterZoom.ShowOutline = False
        Me.cmdFooterZoom.Size = New System.Drawing.Size(19, 22)
        Me.cmdFooterZoom.TabIndex = 255
        Me.cmdFooterZoom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHeaderCut
        '
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance29.Image = My.Resources.Resources.cut
        Me.cmdHeaderCut.Appearance = Appearance29
        Me.cmdHeaderCut.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdHeaderCut.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.cmdHeaderCut.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHeaderCut.Location = New System.Drawing.Point(536, 216)
        Me.cmdHeaderCut.Name = "cmdHeaderCut"
        Me.cmdHeaderCut.ShowFocusRect = False
        Me.cmdHeaderCut.ShowOutline = False
        Me.cmdHeaderCut.Size = New System.Drawing.Size(19, 22)
        Me.cmdHeaderCut.TabIndex = 256
        Me.cmdHeaderCut.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdFooterCut
        '
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance30.Image = My.Resources.Resources.cut
        Me.cmdFooterCut.Appearance = Appearance30
        Me.cmdFooterCut.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdFooterCut.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.cmdFooterCut.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFooterCut.Location = New System.Drawing.Point(536, 320)
        Me.cmdFooterCut.Name = "cmdFooterCut"
        Me.cmdFooterCut.ShowFocusRect = False
        Me.cmdFooterCut.ShowOutline = False
        Me.cmdFooterCut.Size = New System.Drawing.Size(19, 22)
        Me.cmdFooterCut.TabIndex = 257
        Me.cmdFooterCut.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ucLetterEdit
        '
        Me.Controls.Add(Me.cmdFooterCut)
        Me.Controls.Add(Me.cmdHeaderCut)
        Me.Controls.Add(Me.cmdFooterZoom)
        Me.Controls.Add(Me.cmdHeaderZoom)
        Me.Controls.Add(Me.rtxtFooter)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.rtxtHeader)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.chkUseDebtLimits)
        Me.Controls.Add(Me.nmMaxDebt)
        Me.Controls.Add(Me.nmMinDebt)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmbListType)
        Me.Controls.Add(Me.chkShowDebtTransactions)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.cmdFooterLoad)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cmdHeaderLoad)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmbLetters)
        Me.Controls.Add(Me.lblNewFund)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNewLetter)
        Me.Controls.Add(Me.txtLetterName)
        Me.Controls.Add(Me.lblFundName)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucLetterEdit"
        Me.Size = New System.Drawing.Size(608, 527)
        CType(Me.cmbLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLetterName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowDebtTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbListType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseDebtLimits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMaxDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMinDebt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblNewFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblFundName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbListType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbLetters As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtLetterName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdNewLetter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkShowDebtTransactions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUseDebtLimits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmMaxDebt As ucIntegerEdit
    Friend WithEvents nmMinDebt As ucIntegerEdit
    Friend WithEvents rtxtHeader As System.Windows.Forms.RichTextBox
    Friend WithEvents rtxtFooter As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdHeaderLoad As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFooterLoad As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHeaderZoom As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFooterZoom As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHeaderCut As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFooterCut As Infragistics.Win.Misc.UltraButton
End Class
