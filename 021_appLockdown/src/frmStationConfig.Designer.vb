<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStationConfig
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

    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cmdSharedFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtSharedFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtServerName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtServerSharedFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSQLPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSQLInstance As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblSQLPassword As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInstanceName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdvanced As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSQLUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblSQLUser As Infragistics.Win.Misc.UltraLabel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStationConfig))
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkAllowSharedFolders = New System.Windows.Forms.CheckBox()
        Me.txtSharedFolderLocal = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSQLUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblSQLUser = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAdvanced = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSQLPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblSQLPassword = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSQLInstance = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblInstanceName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtServerSharedFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtServerName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSharedFolder = New Infragistics.Win.Misc.UltraButton()
        Me.txtSharedFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdAutoFill = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.txtSharedFolderLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSQLUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSQLPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSQLInstance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServerSharedFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSharedFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.chkAllowSharedFolders)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSharedFolderLocal)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSQLUser)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSQLUser)
        Me.UltraTabPageControl1.Controls.Add(Me.lblAdvanced)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSQLPassword)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSQLPassword)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSQLInstance)
        Me.UltraTabPageControl1.Controls.Add(Me.lblInstanceName)
        Me.UltraTabPageControl1.Controls.Add(Me.txtServerSharedFolder)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.txtServerName)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdSharedFolder)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSharedFolder)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 21)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(454, 242)
        '
        'chkAllowSharedFolders
        '
        Me.chkAllowSharedFolders.AutoSize = True
        Me.chkAllowSharedFolders.Location = New System.Drawing.Point(18, 6)
        Me.chkAllowSharedFolders.Name = "chkAllowSharedFolders"
        Me.chkAllowSharedFolders.Size = New System.Drawing.Size(150, 20)
        Me.chkAllowSharedFolders.TabIndex = 302
        Me.chkAllowSharedFolders.Text = "Allow Shared Folders"
        Me.chkAllowSharedFolders.UseVisualStyleBackColor = True
        '
        'txtSharedFolderLocal
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSharedFolderLocal.Appearance = Appearance1
        Me.txtSharedFolderLocal.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSharedFolderLocal.Location = New System.Drawing.Point(168, 106)
        Me.txtSharedFolderLocal.Name = "txtSharedFolderLocal"
        Me.txtSharedFolderLocal.Size = New System.Drawing.Size(232, 22)
        Me.txtSharedFolderLocal.TabIndex = 300
        Me.txtSharedFolderLocal.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance2
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 106)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel4.TabIndex = 301
        Me.UltraLabel4.Text = "Shared Folder Local:"
        '
        'txtSQLUser
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSQLUser.Appearance = Appearance3
        Me.txtSQLUser.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSQLUser.Location = New System.Drawing.Point(168, 165)
        Me.txtSQLUser.Name = "txtSQLUser"
        Me.txtSQLUser.Size = New System.Drawing.Size(232, 22)
        Me.txtSQLUser.TabIndex = 4
        Me.txtSQLUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtSQLUser.Visible = False
        '
        'lblSQLUser
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSQLUser.Appearance = Appearance4
        Me.lblSQLUser.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSQLUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSQLUser.Location = New System.Drawing.Point(16, 165)
        Me.lblSQLUser.Name = "lblSQLUser"
        Me.lblSQLUser.Size = New System.Drawing.Size(152, 24)
        Me.lblSQLUser.TabIndex = 298
        Me.lblSQLUser.Text = "SQL Server User:"
        Me.lblSQLUser.Visible = False
        '
        'lblAdvanced
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance5.TextHAlignAsString = "Center"
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblAdvanced.Appearance = Appearance5
        Me.lblAdvanced.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAdvanced.HotTrackAppearance = Appearance6
        Me.lblAdvanced.Location = New System.Drawing.Point(179, 141)
        Me.lblAdvanced.Name = "lblAdvanced"
        Me.lblAdvanced.Size = New System.Drawing.Size(96, 24)
        Me.lblAdvanced.TabIndex = 297
        Me.lblAdvanced.Text = "Advanced"
        Me.lblAdvanced.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtSQLPassword
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSQLPassword.Appearance = Appearance7
        Me.txtSQLPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSQLPassword.Location = New System.Drawing.Point(168, 189)
        Me.txtSQLPassword.Name = "txtSQLPassword"
        Me.txtSQLPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSQLPassword.Size = New System.Drawing.Size(232, 22)
        Me.txtSQLPassword.TabIndex = 5
        Me.txtSQLPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtSQLPassword.Visible = False
        '
        'lblSQLPassword
        '
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSQLPassword.Appearance = Appearance8
        Me.lblSQLPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSQLPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSQLPassword.Location = New System.Drawing.Point(16, 189)
        Me.lblSQLPassword.Name = "lblSQLPassword"
        Me.lblSQLPassword.Size = New System.Drawing.Size(152, 24)
        Me.lblSQLPassword.TabIndex = 165
        Me.lblSQLPassword.Text = "SQL Server Password:"
        Me.lblSQLPassword.Visible = False
        '
        'txtSQLInstance
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSQLInstance.Appearance = Appearance9
        Me.txtSQLInstance.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSQLInstance.Location = New System.Drawing.Point(168, 141)
        Me.txtSQLInstance.Name = "txtSQLInstance"
        Me.txtSQLInstance.Size = New System.Drawing.Size(232, 22)
        Me.txtSQLInstance.TabIndex = 3
        Me.txtSQLInstance.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtSQLInstance.Visible = False
        '
        'lblInstanceName
        '
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblInstanceName.Appearance = Appearance10
        Me.lblInstanceName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInstanceName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstanceName.Location = New System.Drawing.Point(16, 141)
        Me.lblInstanceName.Name = "lblInstanceName"
        Me.lblInstanceName.Size = New System.Drawing.Size(152, 24)
        Me.lblInstanceName.TabIndex = 163
        Me.lblInstanceName.Text = "Instance Name:"
        Me.lblInstanceName.Visible = False
        '
        'txtServerSharedFolder
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtServerSharedFolder.Appearance = Appearance11
        Me.txtServerSharedFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtServerSharedFolder.Location = New System.Drawing.Point(168, 80)
        Me.txtServerSharedFolder.Name = "txtServerSharedFolder"
        Me.txtServerSharedFolder.Size = New System.Drawing.Size(232, 22)
        Me.txtServerSharedFolder.TabIndex = 2
        Me.txtServerSharedFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance12
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(16, 80)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel3.TabIndex = 161
        Me.UltraLabel3.Text = "Server Shared Folder:"
        '
        'txtServerName
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtServerName.Appearance = Appearance13
        Me.txtServerName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtServerName.Location = New System.Drawing.Point(168, 32)
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.Size = New System.Drawing.Size(232, 22)
        Me.txtServerName.TabIndex = 0
        Me.txtServerName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance14
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 30)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel2.TabIndex = 159
        Me.UltraLabel2.Text = "Server Name:"
        '
        'cmdSharedFolder
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Me.cmdSharedFolder.Appearance = Appearance15
        Me.cmdSharedFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdSharedFolder.ButtonStyle = CType(1, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSharedFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSharedFolder.Location = New System.Drawing.Point(400, 56)
        Me.cmdSharedFolder.Name = "cmdSharedFolder"
        Me.cmdSharedFolder.Size = New System.Drawing.Size(24, 22)
        Me.cmdSharedFolder.TabIndex = 158
        Me.cmdSharedFolder.TabStop = False
        Me.cmdSharedFolder.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdSharedFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSharedFolder
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSharedFolder.Appearance = Appearance16
        Me.txtSharedFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSharedFolder.Location = New System.Drawing.Point(168, 56)
        Me.txtSharedFolder.Name = "txtSharedFolder"
        Me.txtSharedFolder.Size = New System.Drawing.Size(232, 22)
        Me.txtSharedFolder.TabIndex = 1
        Me.txtSharedFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance17
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 56)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel1.TabIndex = 156
        Me.UltraLabel1.Text = "Station Shared Folder:"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance18.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.UltraTabControl1.Appearance = Appearance18
        Me.UltraTabControl1.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 15)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(456, 264)
        Me.UltraTabControl1.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl1.TabIndex = 176
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Server Information"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(454, 242)
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance19.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance19.Image = My.Resources.Resources.help2_24
        Appearance19.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdHelp.Appearance = Appearance19
        Me.cmdHelp.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdHelp.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(133, 287)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 1
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance20.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance20.Image = My.Resources.Resources.delete24
        Appearance20.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.CmdClose.Appearance = Appearance20
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(367, 287)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 2
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance21.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance21.Image = My.Resources.Resources.check24
        Appearance21.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdSave.Appearance = Appearance21
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(16, 287)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdAutoFill
        '
        Me.cmdAutoFill.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance22.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance22.Image = My.Resources.Resources.magic_wand24
        Appearance22.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdAutoFill.Appearance = Appearance22
        Me.cmdAutoFill.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdAutoFill.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAutoFill.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAutoFill.Location = New System.Drawing.Point(250, 288)
        Me.cmdAutoFill.Name = "cmdAutoFill"
        Me.cmdAutoFill.Size = New System.Drawing.Size(96, 40)
        Me.cmdAutoFill.TabIndex = 178
        Me.cmdAutoFill.Text = "Auto"
        Me.cmdAutoFill.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmStationConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(480, 342)
        Me.Controls.Add(Me.cmdAutoFill)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmStationConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Station Configuration"
        Me.TopMost = True
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.txtSharedFolderLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSQLUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSQLPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSQLInstance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServerSharedFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSharedFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdAutoFill As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtSharedFolderLocal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkAllowSharedFolders As System.Windows.Forms.CheckBox
End Class
