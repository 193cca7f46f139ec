<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsers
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLastName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFirstName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPassword As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLastName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFirstName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtUsername As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbUsers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmdCreateNewUser As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNewUser As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPasswordConfirm As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPasswordConfirm As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblHide As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSecurity As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmdHandheld As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkGroupTemplate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserDefaultDrawer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbCashDrawers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblDefaultFacility As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbDefaultFacility As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtUserBarcode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblUserBarcode As Infragistics.Win.Misc.UltraLabel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsers))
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
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLastName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtLastName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblFirstName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPassword = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFirstName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtUsername = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdCreateNewUser = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.cmbUsers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblNewUser = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPasswordConfirm = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblPasswordConfirm = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHide = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSecurity = New Infragistics.Win.Misc.UltraButton()
        Me.chkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmdHandheld = New Infragistics.Win.Misc.UltraButton()
        Me.chkGroupTemplate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUserDefaultDrawer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbCashDrawers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbDefaultFacility = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblDefaultFacility = New Infragistics.Win.Misc.UltraLabel()
        Me.txtUserBarcode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblUserBarcode = New Infragistics.Win.Misc.UltraLabel()
        Me.chkWeb2FAEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkForcePasswordReset = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPasswordConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserDefaultDrawer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCashDrawers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDefaultFacility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWeb2FAEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkForcePasswordReset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(456, 561)
        Me.UltraLabel1.TabIndex = 0
        '
        'lblLastName
        '
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.lblLastName.Appearance = Appearance2
        Me.lblLastName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(32, 216)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(104, 24)
        Me.lblLastName.TabIndex = 152
        Me.lblLastName.Text = "Last Name:"
        '
        'txtLastName
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtLastName.Appearance = Appearance3
        Me.txtLastName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(168, 216)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(264, 22)
        Me.txtLastName.TabIndex = 4
        Me.txtLastName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblFirstName
        '
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.lblFirstName.Appearance = Appearance4
        Me.lblFirstName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(32, 192)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(104, 24)
        Me.lblFirstName.TabIndex = 153
        Me.lblFirstName.Text = "First Name:"
        '
        'lblUserName
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.lblUserName.Appearance = Appearance5
        Me.lblUserName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(32, 240)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(104, 24)
        Me.lblUserName.TabIndex = 154
        Me.lblUserName.Text = "Username:"
        '
        'lblPassword
        '
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.lblPassword.Appearance = Appearance6
        Me.lblPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(32, 264)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(104, 24)
        Me.lblPassword.TabIndex = 155
        Me.lblPassword.Text = "Password:"
        '
        'txtFirstName
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtFirstName.Appearance = Appearance7
        Me.txtFirstName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(168, 192)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(264, 22)
        Me.txtFirstName.TabIndex = 3
        Me.txtFirstName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtUsername
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtUsername.Appearance = Appearance8
        Me.txtUsername.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtUsername.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsername.Location = New System.Drawing.Point(168, 240)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(264, 22)
        Me.txtUsername.TabIndex = 5
        Me.txtUsername.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtPassword
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPassword.Appearance = Appearance9
        Me.txtPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(168, 264)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(264, 22)
        Me.txtPassword.TabIndex = 6
        Me.txtPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance10
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 32)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel2.TabIndex = 160
        Me.UltraLabel2.Text = "Pick a User:"
        '
        'UltraLabel3
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Appearance11.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance11
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(232, 64)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel3.TabIndex = 161
        Me.UltraLabel3.Text = "OR"
        '
        'cmdCreateNewUser
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdCreateNewUser.Appearance = Appearance12
        Me.cmdCreateNewUser.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdCreateNewUser.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreateNewUser.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCreateNewUser.Location = New System.Drawing.Point(152, 96)
        Me.cmdCreateNewUser.Name = "cmdCreateNewUser"
        Me.cmdCreateNewUser.Size = New System.Drawing.Size(264, 40)
        Me.cmdCreateNewUser.TabIndex = 1
        Me.cmdCreateNewUser.Text = "Create a New User"
        Me.cmdCreateNewUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdSave.Appearance = Appearance13
        Me.cmdSave.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(32, 499)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 15
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance14.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.CmdClose.Appearance = Appearance14
        Me.CmdClose.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(328, 499)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 17
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance15.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdHelp.Appearance = Appearance15
        Me.cmdHelp.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(180, 499)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 16
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbUsers
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbUsers.Appearance = Appearance16
        Me.cmbUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbUsers.ButtonAppearance = Appearance17
        Me.cmbUsers.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUsers.Location = New System.Drawing.Point(152, 32)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Size = New System.Drawing.Size(264, 22)
        Me.cmbUsers.TabIndex = 0
        Me.cmbUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblNewUser
        '
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Appearance18.TextHAlignAsString = "Center"
        Me.lblNewUser.Appearance = Appearance18
        Me.lblNewUser.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNewUser.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewUser.Location = New System.Drawing.Point(152, 136)
        Me.lblNewUser.Name = "lblNewUser"
        Me.lblNewUser.Size = New System.Drawing.Size(264, 24)
        Me.lblNewUser.TabIndex = 169
        Me.lblNewUser.Text = "Adding New User"
        Me.lblNewUser.Visible = False
        '
        'txtPasswordConfirm
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPasswordConfirm.Appearance = Appearance19
        Me.txtPasswordConfirm.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPasswordConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPasswordConfirm.Location = New System.Drawing.Point(168, 288)
        Me.txtPasswordConfirm.Name = "txtPasswordConfirm"
        Me.txtPasswordConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswordConfirm.Size = New System.Drawing.Size(264, 22)
        Me.txtPasswordConfirm.TabIndex = 7
        Me.txtPasswordConfirm.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPasswordConfirm
        '
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.lblPasswordConfirm.Appearance = Appearance20
        Me.lblPasswordConfirm.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPasswordConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPasswordConfirm.Location = New System.Drawing.Point(32, 288)
        Me.lblPasswordConfirm.Name = "lblPasswordConfirm"
        Me.lblPasswordConfirm.Size = New System.Drawing.Size(120, 24)
        Me.lblPasswordConfirm.TabIndex = 171
        Me.lblPasswordConfirm.Text = "Password Again:"
        '
        'lblHide
        '
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.lblHide.Appearance = Appearance21
        Me.lblHide.Location = New System.Drawing.Point(24, 160)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(408, 333)
        Me.lblHide.TabIndex = 172
        '
        'cmdSecurity
        '
        Me.cmdSecurity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance22.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance22.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdSecurity.Appearance = Appearance22
        Me.cmdSecurity.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdSecurity.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdSecurity.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSecurity.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSecurity.Location = New System.Drawing.Point(280, 397)
        Me.cmdSecurity.Name = "cmdSecurity"
        Me.cmdSecurity.Size = New System.Drawing.Size(144, 40)
        Me.cmdSecurity.TabIndex = 13
        Me.cmdSecurity.Text = "Security"
        Me.cmdSecurity.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkActive
        '
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 10.0!
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.chkActive.Appearance = Appearance23
        Me.chkActive.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkActive.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkActive.Location = New System.Drawing.Point(32, 394)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(132, 16)
        Me.chkActive.TabIndex = 10
        Me.chkActive.Text = "Active User"
        Me.chkActive.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.chkActive.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picSearch
        '
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picSearch.Appearance = Appearance24
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = CType(resources.GetObject("picSearch.Image"), Object)
        Me.picSearch.Location = New System.Drawing.Point(416, 35)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 175
        '
        'cmdHandheld
        '
        Me.cmdHandheld.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance25.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance25.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdHandheld.Appearance = Appearance25
        Me.cmdHandheld.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdHandheld.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdHandheld.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHandheld.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHandheld.Location = New System.Drawing.Point(280, 445)
        Me.cmdHandheld.Name = "cmdHandheld"
        Me.cmdHandheld.Size = New System.Drawing.Size(144, 40)
        Me.cmdHandheld.TabIndex = 14
        Me.cmdHandheld.Text = "Handheld"
        Me.cmdHandheld.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdHandheld.Visible = False
        '
        'chkGroupTemplate
        '
        Appearance26.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 10.0!
        Appearance26.ForeColor = System.Drawing.Color.DimGray
        Me.chkGroupTemplate.Appearance = Appearance26
        Me.chkGroupTemplate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkGroupTemplate.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkGroupTemplate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGroupTemplate.Location = New System.Drawing.Point(32, 168)
        Me.chkGroupTemplate.Name = "chkGroupTemplate"
        Me.chkGroupTemplate.Size = New System.Drawing.Size(136, 16)
        Me.chkGroupTemplate.TabIndex = 2
        Me.chkGroupTemplate.Text = "Group Template"
        Me.chkGroupTemplate.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.chkGroupTemplate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkUserDefaultDrawer
        '
        Appearance27.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 10.0!
        Appearance27.ForeColor = System.Drawing.Color.DimGray
        Me.chkUserDefaultDrawer.Appearance = Appearance27
        Me.chkUserDefaultDrawer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkUserDefaultDrawer.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkUserDefaultDrawer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUserDefaultDrawer.Location = New System.Drawing.Point(32, 418)
        Me.chkUserDefaultDrawer.Name = "chkUserDefaultDrawer"
        Me.chkUserDefaultDrawer.Size = New System.Drawing.Size(132, 16)
        Me.chkUserDefaultDrawer.TabIndex = 11
        Me.chkUserDefaultDrawer.Text = "Assign Drawer"
        Me.chkUserDefaultDrawer.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.chkUserDefaultDrawer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbCashDrawers
        '
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbCashDrawers.Appearance = Appearance28
        Me.cmbCashDrawers.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCashDrawers.ButtonAppearance = Appearance29
        Me.cmbCashDrawers.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbCashDrawers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCashDrawers.Location = New System.Drawing.Point(32, 442)
        Me.cmbCashDrawers.Name = "cmbCashDrawers"
        Me.cmbCashDrawers.Size = New System.Drawing.Size(136, 22)
        Me.cmbCashDrawers.TabIndex = 12
        Me.cmbCashDrawers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbCashDrawers.Visible = False
        '
        'cmbDefaultFacility
        '
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbDefaultFacility.Appearance = Appearance30
        Me.cmbDefaultFacility.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbDefaultFacility.ButtonAppearance = Appearance31
        Me.cmbDefaultFacility.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbDefaultFacility.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefaultFacility.Location = New System.Drawing.Point(168, 362)
        Me.cmbDefaultFacility.Name = "cmbDefaultFacility"
        Me.cmbDefaultFacility.Size = New System.Drawing.Size(264, 22)
        Me.cmbDefaultFacility.TabIndex = 9
        Me.cmbDefaultFacility.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblDefaultFacility
        '
        Appearance32.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.DimGray
        Me.lblDefaultFacility.Appearance = Appearance32
        Me.lblDefaultFacility.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDefaultFacility.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultFacility.Location = New System.Drawing.Point(32, 362)
        Me.lblDefaultFacility.Name = "lblDefaultFacility"
        Me.lblDefaultFacility.Size = New System.Drawing.Size(120, 24)
        Me.lblDefaultFacility.TabIndex = 182
        Me.lblDefaultFacility.Text = "Default Facility:"
        '
        'txtUserBarcode
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtUserBarcode.Appearance = Appearance33
        Me.txtUserBarcode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtUserBarcode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserBarcode.Location = New System.Drawing.Point(168, 338)
        Me.txtUserBarcode.MaxLength = 20
        Me.txtUserBarcode.Name = "txtUserBarcode"
        Me.txtUserBarcode.Size = New System.Drawing.Size(264, 22)
        Me.txtUserBarcode.TabIndex = 8
        Me.txtUserBarcode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblUserBarcode
        '
        Appearance34.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance34.ForeColor = System.Drawing.Color.DimGray
        Me.lblUserBarcode.Appearance = Appearance34
        Me.lblUserBarcode.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserBarcode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserBarcode.Location = New System.Drawing.Point(32, 338)
        Me.lblUserBarcode.Name = "lblUserBarcode"
        Me.lblUserBarcode.Size = New System.Drawing.Size(128, 24)
        Me.lblUserBarcode.TabIndex = 184
        Me.lblUserBarcode.Text = "Picker Tracking ID:"
        '
        'chkWeb2FAEnabled
        '
        Appearance35.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.FontData.Name = "Arial"
        Appearance35.FontData.SizeInPoints = 10.0!
        Appearance35.ForeColor = System.Drawing.Color.DimGray
        Me.chkWeb2FAEnabled.Appearance = Appearance35
        Me.chkWeb2FAEnabled.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkWeb2FAEnabled.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkWeb2FAEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWeb2FAEnabled.Enabled = False
        Me.chkWeb2FAEnabled.Location = New System.Drawing.Point(32, 470)
        Me.chkWeb2FAEnabled.Name = "chkWeb2FAEnabled"
        Me.chkWeb2FAEnabled.Size = New System.Drawing.Size(132, 16)
        Me.chkWeb2FAEnabled.TabIndex = 185
        Me.chkWeb2FAEnabled.Text = "Web 2FA"
        Me.chkWeb2FAEnabled.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.chkWeb2FAEnabled.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkForcePasswordReset
        '
        Appearance36.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance36.FontData.BoldAsString = "True"
        Appearance36.FontData.Name = "Arial"
        Appearance36.FontData.SizeInPoints = 10.0!
        Appearance36.ForeColor = System.Drawing.Color.DimGray
        Me.chkForcePasswordReset.Appearance = Appearance36
        Me.chkForcePasswordReset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkForcePasswordReset.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkForcePasswordReset.Location = New System.Drawing.Point(168, 316)
        Me.chkForcePasswordReset.Name = "chkForcePasswordReset"
        Me.chkForcePasswordReset.Size = New System.Drawing.Size(181, 16)
        Me.chkForcePasswordReset.TabIndex = 10
        Me.chkForcePasswordReset.Text = "Force Password Reset"
        Me.chkForcePasswordReset.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.chkForcePasswordReset.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmUsers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(456, 561)
        Me.Controls.Add(Me.chkWeb2FAEnabled)
        Me.Controls.Add(Me.txtUserBarcode)
        Me.Controls.Add(Me.lblUserBarcode)
        Me.Controls.Add(Me.lblDefaultFacility)
        Me.Controls.Add(Me.cmbDefaultFacility)
        Me.Controls.Add(Me.chkUserDefaultDrawer)
        Me.Controls.Add(Me.cmbCashDrawers)
        Me.Controls.Add(Me.chkGroupTemplate)
        Me.Controls.Add(Me.cmdHandheld)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.chkForcePasswordReset)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.cmdSecurity)
        Me.Controls.Add(Me.txtPasswordConfirm)
        Me.Controls.Add(Me.lblPasswordConfirm)
        Me.Controls.Add(Me.lblNewUser)
        Me.Controls.Add(Me.cmbUsers)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCreateNewUser)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblHide)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUsers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Authorized Users"
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPasswordConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserDefaultDrawer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCashDrawers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDefaultFacility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWeb2FAEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkForcePasswordReset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkWeb2FAEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkForcePasswordReset As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
