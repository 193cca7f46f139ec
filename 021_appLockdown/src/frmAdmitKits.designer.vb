<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdmitKits
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtAdmitComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel51 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAdmitKitPrice As ucIntegerEdit
    Friend WithEvents UltraLabel49 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel48 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbAdmitKitAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkAdmitKitEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel50 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdditionalKitComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nmAdditionalKitPrice As ucIntegerEdit
    Friend WithEvents cmbAdditionalKitAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkEnableAdditionalKit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.txtAdmitComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel51 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAdmitKitPrice = New appLockdown.ucIntegerEdit()
        Me.UltraLabel49 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel48 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbAdmitKitAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkAdmitKitEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel50 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAdditionalKitComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAdditionalKitPrice = New appLockdown.ucIntegerEdit()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbAdditionalKitAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkEnableAdditionalKit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtAdmitComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAdmitKitPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAdmitKitAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAdmitKitEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdditionalKitComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAdditionalKitPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAdditionalKitAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnableAdditionalKit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAdmitComment
        '
        Me.txtAdmitComment.AcceptsReturn = True
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtAdmitComment.Appearance = Appearance1
        Me.txtAdmitComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAdmitComment.Location = New System.Drawing.Point(208, 88)
        Me.txtAdmitComment.Multiline = True
        Me.txtAdmitComment.Name = "txtAdmitComment"
        Me.txtAdmitComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdmitComment.Size = New System.Drawing.Size(232, 19)
        Me.txtAdmitComment.TabIndex = 231
        Me.txtAdmitComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel51
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel51.Appearance = Appearance9
        Me.UltraLabel51.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel51.Location = New System.Drawing.Point(40, 88)
        Me.UltraLabel51.Name = "UltraLabel51"
        Me.UltraLabel51.Size = New System.Drawing.Size(168, 24)
        Me.UltraLabel51.TabIndex = 235
        Me.UltraLabel51.Text = "Admit Kit Comment:"
        '
        'nmAdmitKitPrice
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.Black
        Appearance10.TextHAlignAsString = "Right"
        Me.nmAdmitKitPrice.Appearance = Appearance10
        Me.nmAdmitKitPrice.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAdmitKitPrice.CurrencyDisplay = True
        Me.nmAdmitKitPrice.DisplayZero = False
        Me.nmAdmitKitPrice.ForeColor = System.Drawing.Color.Black
        Me.nmAdmitKitPrice.Location = New System.Drawing.Point(208, 64)
        Me.nmAdmitKitPrice.MaxValue = 1000000.0R
        Me.nmAdmitKitPrice.MinValue = 0R
        Me.nmAdmitKitPrice.Name = "nmAdmitKitPrice"
        Me.nmAdmitKitPrice.Size = New System.Drawing.Size(120, 19)
        Me.nmAdmitKitPrice.TabIndex = 230
        Me.nmAdmitKitPrice.Text = "$0.00"
        Me.nmAdmitKitPrice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAdmitKitPrice.Value = 0
        '
        'UltraLabel49
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel49.Appearance = Appearance11
        Me.UltraLabel49.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel49.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel49.Location = New System.Drawing.Point(40, 64)
        Me.UltraLabel49.Name = "UltraLabel49"
        Me.UltraLabel49.Size = New System.Drawing.Size(168, 24)
        Me.UltraLabel49.TabIndex = 233
        Me.UltraLabel49.Text = "Admit Kit Sale Price:"
        '
        'UltraLabel48
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel48.Appearance = Appearance12
        Me.UltraLabel48.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel48.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel48.Location = New System.Drawing.Point(40, 40)
        Me.UltraLabel48.Name = "UltraLabel48"
        Me.UltraLabel48.Size = New System.Drawing.Size(168, 24)
        Me.UltraLabel48.TabIndex = 232
        Me.UltraLabel48.Text = "Admit Kit Sales Account:"
        '
        'cmbAdmitKitAccount
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbAdmitKitAccount.Appearance = Appearance16
        Me.cmbAdmitKitAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.cmbAdmitKitAccount.ButtonAppearance = Appearance13
        Me.cmbAdmitKitAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbAdmitKitAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAdmitKitAccount.Location = New System.Drawing.Point(208, 40)
        Me.cmbAdmitKitAccount.Name = "cmbAdmitKitAccount"
        Me.cmbAdmitKitAccount.Size = New System.Drawing.Size(232, 22)
        Me.cmbAdmitKitAccount.TabIndex = 229
        Me.cmbAdmitKitAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkAdmitKitEnabled
        '
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAdmitKitEnabled.Appearance = Appearance14
        Me.chkAdmitKitEnabled.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkAdmitKitEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAdmitKitEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAdmitKitEnabled.Location = New System.Drawing.Point(16, 16)
        Me.chkAdmitKitEnabled.Name = "chkAdmitKitEnabled"
        Me.chkAdmitKitEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkAdmitKitEnabled.TabIndex = 228
        Me.chkAdmitKitEnabled.Text = "Enable Selling Admit Kit:"
        '
        'UltraLabel50
        '
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel50.Appearance = Appearance15
        Me.UltraLabel50.BackColorInternal = System.Drawing.SystemColors.Control
        Me.UltraLabel50.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel50.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel50.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel50.Name = "UltraLabel50"
        Me.UltraLabel50.Size = New System.Drawing.Size(440, 120)
        Me.UltraLabel50.TabIndex = 234
        '
        'UltraLabel1
        '
        Appearance26.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance26
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(456, 309)
        Me.UltraLabel1.TabIndex = 236
        '
        'txtAdditionalKitComment
        '
        Me.txtAdditionalKitComment.AcceptsReturn = True
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtAdditionalKitComment.Appearance = Appearance31
        Me.txtAdditionalKitComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAdditionalKitComment.Location = New System.Drawing.Point(208, 216)
        Me.txtAdditionalKitComment.Multiline = True
        Me.txtAdditionalKitComment.Name = "txtAdditionalKitComment"
        Me.txtAdditionalKitComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdditionalKitComment.Size = New System.Drawing.Size(232, 19)
        Me.txtAdditionalKitComment.TabIndex = 240
        Me.txtAdditionalKitComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance32.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance32
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(40, 216)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(168, 24)
        Me.UltraLabel2.TabIndex = 244
        Me.UltraLabel2.Text = "Kit Comment:"
        '
        'nmAdditionalKitPrice
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.Black
        Appearance33.TextHAlignAsString = "Right"
        Me.nmAdditionalKitPrice.Appearance = Appearance33
        Me.nmAdditionalKitPrice.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAdditionalKitPrice.CurrencyDisplay = True
        Me.nmAdditionalKitPrice.DisplayZero = False
        Me.nmAdditionalKitPrice.ForeColor = System.Drawing.Color.Black
        Me.nmAdditionalKitPrice.Location = New System.Drawing.Point(208, 192)
        Me.nmAdditionalKitPrice.MaxValue = 1000000.0R
        Me.nmAdditionalKitPrice.MinValue = 0R
        Me.nmAdditionalKitPrice.Name = "nmAdditionalKitPrice"
        Me.nmAdditionalKitPrice.Size = New System.Drawing.Size(120, 19)
        Me.nmAdditionalKitPrice.TabIndex = 239
        Me.nmAdditionalKitPrice.Text = "$0.00"
        Me.nmAdditionalKitPrice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAdditionalKitPrice.Value = 0
        '
        'UltraLabel3
        '
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance22
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(40, 192)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(168, 24)
        Me.UltraLabel3.TabIndex = 242
        Me.UltraLabel3.Text = "Kit Sale Price:"
        '
        'UltraLabel4
        '
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance23
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(40, 168)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(168, 24)
        Me.UltraLabel4.TabIndex = 241
        Me.UltraLabel4.Text = "Kit Sales Account:"
        '
        'cmbAdditionalKitAccount
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbAdditionalKitAccount.Appearance = Appearance27
        Me.cmbAdditionalKitAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.cmbAdditionalKitAccount.ButtonAppearance = Appearance28
        Me.cmbAdditionalKitAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbAdditionalKitAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAdditionalKitAccount.Location = New System.Drawing.Point(208, 168)
        Me.cmbAdditionalKitAccount.Name = "cmbAdditionalKitAccount"
        Me.cmbAdditionalKitAccount.Size = New System.Drawing.Size(232, 22)
        Me.cmbAdditionalKitAccount.TabIndex = 238
        Me.cmbAdditionalKitAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkEnableAdditionalKit
        '
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 10.0!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEnableAdditionalKit.Appearance = Appearance24
        Me.chkEnableAdditionalKit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkEnableAdditionalKit.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEnableAdditionalKit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnableAdditionalKit.Location = New System.Drawing.Point(16, 144)
        Me.chkEnableAdditionalKit.Name = "chkEnableAdditionalKit"
        Me.chkEnableAdditionalKit.Size = New System.Drawing.Size(272, 20)
        Me.chkEnableAdditionalKit.TabIndex = 237
        Me.chkEnableAdditionalKit.Text = "Enable Additional Kit:"
        '
        'UltraLabel5
        '
        Appearance25.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel5.Appearance = Appearance25
        Me.UltraLabel5.BackColorInternal = System.Drawing.SystemColors.Control
        Me.UltraLabel5.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 136)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(440, 120)
        Me.UltraLabel5.TabIndex = 243
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance8.Image = My.Resources.Resources.delete24
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.CmdClose.Appearance = Appearance8
        Me.CmdClose.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(248, 264)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 246
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance29.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance29.Image = My.Resources.Resources.check24
        Appearance29.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdSave.Appearance = Appearance29
        Me.cmdSave.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(104, 264)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 245
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmAdmitKits
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 309)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtAdditionalKitComment)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.nmAdditionalKitPrice)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmbAdditionalKitAccount)
        Me.Controls.Add(Me.chkEnableAdditionalKit)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.txtAdmitComment)
        Me.Controls.Add(Me.UltraLabel51)
        Me.Controls.Add(Me.nmAdmitKitPrice)
        Me.Controls.Add(Me.UltraLabel49)
        Me.Controls.Add(Me.UltraLabel48)
        Me.Controls.Add(Me.cmbAdmitKitAccount)
        Me.Controls.Add(Me.chkAdmitKitEnabled)
        Me.Controls.Add(Me.UltraLabel50)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "frmAdmitKits"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Admit Kits"
        CType(Me.txtAdmitComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAdmitKitPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAdmitKitAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAdmitKitEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdditionalKitComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAdditionalKitPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAdditionalKitAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableAdditionalKit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
