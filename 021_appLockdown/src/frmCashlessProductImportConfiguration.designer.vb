<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashlessProductImportConfiguration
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
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Background As Infragistics.Win.Misc.UltraLabel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents cmbMaleRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbFemaleRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtTaxFileFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdTaxFileFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtTax1Text As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtTax2Text As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtTax3Text As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtTax4Text As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel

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
        Me.Background = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.txtTaxFileFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdTaxFileFolder = New Infragistics.Win.Misc.UltraButton()
        Me.cmbMaleRestriction = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbFemaleRestriction = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtTax1Text = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtTax2Text = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtTax3Text = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtTax4Text = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtTaxFileFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMaleRestriction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFemaleRestriction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax1Text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax2Text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax3Text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax4Text, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Background
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Appearance1.TextHAlignAsString = "Center"
        Me.Background.Appearance = Appearance1
        Me.Background.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Background.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Background.Location = New System.Drawing.Point(0, 0)
        Me.Background.Name = "Background"
        Me.Background.Size = New System.Drawing.Size(304, 297)
        Me.Background.TabIndex = 462
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(168, 248)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 464
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(48, 248)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 463
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtTaxFileFolder
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTaxFileFolder.Appearance = Appearance4
        Me.txtTaxFileFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTaxFileFolder.Location = New System.Drawing.Point(120, 112)
        Me.txtTaxFileFolder.Name = "txtTaxFileFolder"
        Me.txtTaxFileFolder.Size = New System.Drawing.Size(152, 19)
        Me.txtTaxFileFolder.TabIndex = 540
        Me.txtTaxFileFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdTaxFileFolder
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.Image = My.Resources.Resources.folder16
        Me.cmdTaxFileFolder.Appearance = Appearance5
        Me.cmdTaxFileFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdTaxFileFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.cmdTaxFileFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTaxFileFolder.Location = New System.Drawing.Point(272, 112)
        Me.cmdTaxFileFolder.Name = "cmdTaxFileFolder"
        Me.cmdTaxFileFolder.ShowFocusRect = False
        Me.cmdTaxFileFolder.ShowOutline = False
        Me.cmdTaxFileFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdTaxFileFolder.TabIndex = 541
        Me.cmdTaxFileFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbMaleRestriction
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbMaleRestriction.Appearance = Appearance6
        Me.cmbMaleRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbMaleRestriction.ButtonAppearance = Appearance7
        Me.cmbMaleRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbMaleRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMaleRestriction.Location = New System.Drawing.Point(8, 32)
        Me.cmbMaleRestriction.Name = "cmbMaleRestriction"
        Me.cmbMaleRestriction.Size = New System.Drawing.Size(288, 22)
        Me.cmbMaleRestriction.TabIndex = 542
        Me.cmbMaleRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbFemaleRestriction
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFemaleRestriction.Appearance = Appearance8
        Me.cmbFemaleRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbFemaleRestriction.ButtonAppearance = Appearance9
        Me.cmbFemaleRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbFemaleRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFemaleRestriction.Location = New System.Drawing.Point(8, 80)
        Me.cmbFemaleRestriction.Name = "cmbFemaleRestriction"
        Me.cmbFemaleRestriction.Size = New System.Drawing.Size(288, 22)
        Me.cmbFemaleRestriction.TabIndex = 543
        Me.cmbFemaleRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel10
        '
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel10.Appearance = Appearance10
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(8, 16)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(160, 16)
        Me.UltraLabel10.TabIndex = 546
        Me.UltraLabel10.Text = "Male Restriction:"
        '
        'UltraLabel1
        '
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance11
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 64)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(160, 16)
        Me.UltraLabel1.TabIndex = 547
        Me.UltraLabel1.Text = "Female Restriction:"
        '
        'UltraLabel2
        '
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance12
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 112)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel2.TabIndex = 548
        Me.UltraLabel2.Text = "Tax File Folder:"
        '
        'UltraLabel3
        '
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance13
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 144)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(80, 16)
        Me.UltraLabel3.TabIndex = 549
        Me.UltraLabel3.Text = "Tax 1 Text:"
        '
        'txtTax1Text
        '
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTax1Text.Appearance = Appearance14
        Me.txtTax1Text.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTax1Text.Location = New System.Drawing.Point(96, 144)
        Me.txtTax1Text.Name = "txtTax1Text"
        Me.txtTax1Text.Size = New System.Drawing.Size(192, 19)
        Me.txtTax1Text.TabIndex = 550
        Me.txtTax1Text.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtTax2Text
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTax2Text.Appearance = Appearance15
        Me.txtTax2Text.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTax2Text.Location = New System.Drawing.Point(96, 168)
        Me.txtTax2Text.Name = "txtTax2Text"
        Me.txtTax2Text.Size = New System.Drawing.Size(192, 19)
        Me.txtTax2Text.TabIndex = 551
        Me.txtTax2Text.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtTax3Text
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTax3Text.Appearance = Appearance16
        Me.txtTax3Text.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTax3Text.Location = New System.Drawing.Point(96, 192)
        Me.txtTax3Text.Name = "txtTax3Text"
        Me.txtTax3Text.Size = New System.Drawing.Size(192, 19)
        Me.txtTax3Text.TabIndex = 552
        Me.txtTax3Text.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtTax4Text
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTax4Text.Appearance = Appearance17
        Me.txtTax4Text.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTax4Text.Location = New System.Drawing.Point(96, 216)
        Me.txtTax4Text.Name = "txtTax4Text"
        Me.txtTax4Text.Size = New System.Drawing.Size(192, 19)
        Me.txtTax4Text.TabIndex = 553
        Me.txtTax4Text.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance18
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 168)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(80, 16)
        Me.UltraLabel4.TabIndex = 554
        Me.UltraLabel4.Text = "Tax 2 Text:"
        '
        'UltraLabel5
        '
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel5.Appearance = Appearance19
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 192)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(80, 16)
        Me.UltraLabel5.TabIndex = 555
        Me.UltraLabel5.Text = "Tax 3 Text:"
        '
        'UltraLabel6
        '
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel6.Appearance = Appearance20
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 216)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(80, 16)
        Me.UltraLabel6.TabIndex = 556
        Me.UltraLabel6.Text = "Tax 4 Text:"
        '
        'frmCashlessProductImportConfiguration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(304, 297)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.txtTax4Text)
        Me.Controls.Add(Me.txtTax3Text)
        Me.Controls.Add(Me.txtTax2Text)
        Me.Controls.Add(Me.txtTax1Text)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.cmbFemaleRestriction)
        Me.Controls.Add(Me.cmbMaleRestriction)
        Me.Controls.Add(Me.cmdTaxFileFolder)
        Me.Controls.Add(Me.txtTaxFileFolder)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Background)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCashlessProductImportConfiguration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cashless Product Import Config"
        CType(Me.txtTaxFileFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMaleRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFemaleRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax1Text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax2Text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax3Text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax4Text, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
