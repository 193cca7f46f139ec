<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucChargeInterfaces
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents UltraLabel149 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel147 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel110 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents clbChargeInterfaces As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdChargeImportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdChargeExportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtChargeImportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtChargeExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel148 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlSelvinixOptions As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel197 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel200 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel201 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSelvinixPhoneInterfacePassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSelvinixPhoneInterfaceUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSelvinixPhoneInterfaceServer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Panel1 As Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTextEditor2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTextEditor3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlStMarysParish As Panel
    Friend WithEvents chkGalnoVikResidentImport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGalnoVikBondImport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents pnlNorrofenBondChargeInterace As Panel
    Friend WithEvents txtNorrofenBondMinSyncCount As Infragistics.Win.UltraWinEditors.UltraTextEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucChargeInterfaces))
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraLabel6Appearnace19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.clbChargeInterfaces = New System.Windows.Forms.CheckedListBox()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel149 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel147 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdChargeImportFolder = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel110 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdChargeExportFolder = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtChargeImportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtChargeExportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel148 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlSelvinixOptions = New System.Windows.Forms.Panel()
        Me.UltraLabel197 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel200 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSelvinixPhoneInterfacePassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtSelvinixPhoneInterfaceUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtSelvinixPhoneInterfaceServer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel201 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlStMarysParish = New System.Windows.Forms.Panel()
        Me.chkGalnoVikBondImport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGalnoVikResidentImport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pnlNorrofenBondChargeInterace = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtNorrofenBondMinSyncCount = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkNorrofenSaveWarrantNumberOnBonds = New System.Windows.Forms.CheckBox()
        Me.lblNorrofenSaveWarrantNumberOnBonds = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtChargeImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChargeExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSelvinixOptions.SuspendLayout()
        CType(Me.txtSelvinixPhoneInterfacePassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSelvinixPhoneInterfaceUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSelvinixPhoneInterfaceServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStMarysParish.SuspendLayout()
        CType(Me.chkGalnoVikBondImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGalnoVikResidentImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNorrofenBondChargeInterace.SuspendLayout()
        CType(Me.txtNorrofenBondMinSyncCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'clbChargeInterfaces
        '
        Me.clbChargeInterfaces.CheckOnClick = True
        Me.clbChargeInterfaces.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clbChargeInterfaces.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.clbChargeInterfaces.Location = New System.Drawing.Point(24, 48)
        Me.clbChargeInterfaces.Name = "clbChargeInterfaces"
        Me.clbChargeInterfaces.Size = New System.Drawing.Size(264, 327)
        Me.clbChargeInterfaces.TabIndex = 314
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(772, 444)
        Me.UltraLabel1.TabIndex = 316
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel149
        '
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel149.Appearance = Appearance2
        Me.UltraLabel149.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel149.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel149.Location = New System.Drawing.Point(24, 16)
        Me.UltraLabel149.Name = "UltraLabel149"
        Me.UltraLabel149.Size = New System.Drawing.Size(272, 24)
        Me.UltraLabel149.TabIndex = 317
        Me.UltraLabel149.Text = "Active Interface:"
        '
        'UltraLabel147
        '
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel147.Appearance = Appearance3
        Me.UltraLabel147.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel147.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel147.Location = New System.Drawing.Point(368, 16)
        Me.UltraLabel147.Name = "UltraLabel147"
        Me.UltraLabel147.Size = New System.Drawing.Size(272, 24)
        Me.UltraLabel147.TabIndex = 318
        Me.UltraLabel147.Text = "Interface Specific Options:"
        '
        'cmdChargeImportFolder
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Me.cmdChargeImportFolder.Appearance = Appearance4
        Me.cmdChargeImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdChargeImportFolder.ButtonStyle = CType(3, Infragistics.Win.UIElementButtonStyle)
        Me.cmdChargeImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChargeImportFolder.Location = New System.Drawing.Point(712, 48)
        Me.cmdChargeImportFolder.Name = "cmdChargeImportFolder"
        Me.cmdChargeImportFolder.ShowFocusRect = False
        Me.cmdChargeImportFolder.ShowOutline = False
        Me.cmdChargeImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdChargeImportFolder.TabIndex = 321
        Me.cmdChargeImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel110
        '
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel110.Appearance = Appearance5
        Me.UltraLabel110.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel110.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel110.Location = New System.Drawing.Point(368, 48)
        Me.UltraLabel110.Name = "UltraLabel110"
        Me.UltraLabel110.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel110.TabIndex = 320
        Me.UltraLabel110.Text = "Import Folder:"
        '
        'cmdChargeExportFolder
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Me.cmdChargeExportFolder.Appearance = Appearance6
        Me.cmdChargeExportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdChargeExportFolder.ButtonStyle = CType(3, Infragistics.Win.UIElementButtonStyle)
        Me.cmdChargeExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChargeExportFolder.Location = New System.Drawing.Point(712, 72)
        Me.cmdChargeExportFolder.Name = "cmdChargeExportFolder"
        Me.cmdChargeExportFolder.ShowFocusRect = False
        Me.cmdChargeExportFolder.ShowOutline = False
        Me.cmdChargeExportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdChargeExportFolder.TabIndex = 324
        Me.cmdChargeExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(368, 72)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel2.TabIndex = 323
        Me.UltraLabel2.Text = "Export Folder:"
        '
        'txtChargeImportFolder
        '
        Me.txtChargeImportFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtChargeImportFolder.Appearance = Appearance8
        Me.txtChargeImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtChargeImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeImportFolder.Location = New System.Drawing.Point(480, 48)
        Me.txtChargeImportFolder.Name = "txtChargeImportFolder"
        Me.txtChargeImportFolder.Size = New System.Drawing.Size(232, 22)
        Me.txtChargeImportFolder.TabIndex = 325
        Me.txtChargeImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtChargeExportFolder
        '
        Me.txtChargeExportFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtChargeExportFolder.Appearance = Appearance9
        Me.txtChargeExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtChargeExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeExportFolder.Location = New System.Drawing.Point(480, 72)
        Me.txtChargeExportFolder.Name = "txtChargeExportFolder"
        Me.txtChargeExportFolder.Size = New System.Drawing.Size(232, 22)
        Me.txtChargeExportFolder.TabIndex = 326
        Me.txtChargeExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel148
        '
        Appearance10.ForeColor = System.Drawing.Color.Silver
        Appearance10.TextHAlignAsString = "Center"
        Me.UltraLabel148.Appearance = Appearance10
        Me.UltraLabel148.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel148.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel148.Location = New System.Drawing.Point(392, 104)
        Me.UltraLabel148.Name = "UltraLabel148"
        Me.UltraLabel148.Size = New System.Drawing.Size(304, 272)
        Me.UltraLabel148.TabIndex = 327
        Me.UltraLabel148.Text = "This interface has no special options to configure."
        '
        'pnlSelvinixOptions
        '
        Me.pnlSelvinixOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelvinixOptions.Controls.Add(Me.UltraLabel197)
        Me.pnlSelvinixOptions.Controls.Add(Me.UltraLabel200)
        Me.pnlSelvinixOptions.Controls.Add(Me.txtSelvinixPhoneInterfacePassword)
        Me.pnlSelvinixOptions.Controls.Add(Me.txtSelvinixPhoneInterfaceUser)
        Me.pnlSelvinixOptions.Controls.Add(Me.txtSelvinixPhoneInterfaceServer)
        Me.pnlSelvinixOptions.Controls.Add(Me.UltraLabel201)
        Me.pnlSelvinixOptions.Location = New System.Drawing.Point(392, 104)
        Me.pnlSelvinixOptions.Name = "pnlSelvinixOptions"
        Me.pnlSelvinixOptions.Size = New System.Drawing.Size(304, 232)
        Me.pnlSelvinixOptions.TabIndex = 328
        '
        'UltraLabel197
        '
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel197.Appearance = Appearance11
        Me.UltraLabel197.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel197.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel197.Location = New System.Drawing.Point(16, 56)
        Me.UltraLabel197.Name = "UltraLabel197"
        Me.UltraLabel197.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel197.TabIndex = 331
        Me.UltraLabel197.Text = "Password:"
        '
        'UltraLabel200
        '
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel200.Appearance = Appearance12
        Me.UltraLabel200.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel200.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel200.Location = New System.Drawing.Point(16, 32)
        Me.UltraLabel200.Name = "UltraLabel200"
        Me.UltraLabel200.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel200.TabIndex = 330
        Me.UltraLabel200.Text = "Username:"
        '
        'txtSelvinixPhoneInterfacePassword
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSelvinixPhoneInterfacePassword.Appearance = Appearance13
        Me.txtSelvinixPhoneInterfacePassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSelvinixPhoneInterfacePassword.Location = New System.Drawing.Point(136, 56)
        Me.txtSelvinixPhoneInterfacePassword.Name = "txtSelvinixPhoneInterfacePassword"
        Me.txtSelvinixPhoneInterfacePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSelvinixPhoneInterfacePassword.Size = New System.Drawing.Size(152, 19)
        Me.txtSelvinixPhoneInterfacePassword.TabIndex = 329
        Me.txtSelvinixPhoneInterfacePassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSelvinixPhoneInterfaceUser
        '
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSelvinixPhoneInterfaceUser.Appearance = Appearance14
        Me.txtSelvinixPhoneInterfaceUser.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSelvinixPhoneInterfaceUser.Location = New System.Drawing.Point(136, 32)
        Me.txtSelvinixPhoneInterfaceUser.Name = "txtSelvinixPhoneInterfaceUser"
        Me.txtSelvinixPhoneInterfaceUser.Size = New System.Drawing.Size(152, 19)
        Me.txtSelvinixPhoneInterfaceUser.TabIndex = 328
        Me.txtSelvinixPhoneInterfaceUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSelvinixPhoneInterfaceServer
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 10.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSelvinixPhoneInterfaceServer.Appearance = Appearance15
        Me.txtSelvinixPhoneInterfaceServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSelvinixPhoneInterfaceServer.Location = New System.Drawing.Point(136, 8)
        Me.txtSelvinixPhoneInterfaceServer.Name = "txtSelvinixPhoneInterfaceServer"
        Me.txtSelvinixPhoneInterfaceServer.Size = New System.Drawing.Size(152, 22)
        Me.txtSelvinixPhoneInterfaceServer.TabIndex = 327
        Me.txtSelvinixPhoneInterfaceServer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel201
        '
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel201.Appearance = Appearance16
        Me.UltraLabel201.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel201.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel201.Location = New System.Drawing.Point(16, 8)
        Me.UltraLabel201.Name = "UltraLabel201"
        Me.UltraLabel201.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel201.TabIndex = 326
        Me.UltraLabel201.Text = "Server Name:"
        '
        'pnlStMarysParish
        '
        Me.pnlStMarysParish.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStMarysParish.Controls.Add(Me.chkGalnoVikBondImport)
        Me.pnlStMarysParish.Controls.Add(Me.chkGalnoVikResidentImport)
        Me.pnlStMarysParish.Location = New System.Drawing.Point(408, 104)
        Me.pnlStMarysParish.Name = "pnlStMarysParish"
        Me.pnlStMarysParish.Size = New System.Drawing.Size(304, 232)
        Me.pnlStMarysParish.TabIndex = 329
        '
        'chkGalnoVikBondImport
        '
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 10.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkGalnoVikBondImport.Appearance = Appearance17
        Me.chkGalnoVikBondImport.BackColor = System.Drawing.Color.Transparent
        Me.chkGalnoVikBondImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkGalnoVikBondImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGalnoVikBondImport.Location = New System.Drawing.Point(24, 48)
        Me.chkGalnoVikBondImport.Name = "chkGalnoVikBondImport"
        Me.chkGalnoVikBondImport.Size = New System.Drawing.Size(264, 20)
        Me.chkGalnoVikBondImport.TabIndex = 275
        Me.chkGalnoVikBondImport.Text = "Bond Import:"
        '
        'chkGalnoVikResidentImport
        '
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 10.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkGalnoVikResidentImport.Appearance = Appearance18
        Me.chkGalnoVikResidentImport.BackColor = System.Drawing.Color.Transparent
        Me.chkGalnoVikResidentImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkGalnoVikResidentImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGalnoVikResidentImport.Location = New System.Drawing.Point(24, 16)
        Me.chkGalnoVikResidentImport.Name = "chkGalnoVikResidentImport"
        Me.chkGalnoVikResidentImport.Size = New System.Drawing.Size(264, 20)
        Me.chkGalnoVikResidentImport.TabIndex = 274
        Me.chkGalnoVikResidentImport.Text = "Generic LANDAVEL Import:"
        '
        'pnlNorrofenBondChargeInterace
        '
        Me.pnlNorrofenBondChargeInterace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNorrofenBondChargeInterace.Controls.Add(Me.lblNorrofenSaveWarrantNumberOnBonds)
        Me.pnlNorrofenBondChargeInterace.Controls.Add(Me.chkNorrofenSaveWarrantNumberOnBonds)
        Me.pnlNorrofenBondChargeInterace.Controls.Add(Me.UltraLabel6)
        Me.pnlNorrofenBondChargeInterace.Controls.Add(Me.txtNorrofenBondMinSyncCount)
        Me.pnlNorrofenBondChargeInterace.Location = New System.Drawing.Point(408, 104)
        Me.pnlNorrofenBondChargeInterace.Name = "pnlNorrofenBondChargeInterace"
        Me.pnlNorrofenBondChargeInterace.Size = New System.Drawing.Size(304, 232)
        Me.pnlNorrofenBondChargeInterace.TabIndex = 330
        '
        'UltraLabel6
        '
        UltraLabel6Appearnace19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel6.Appearance = UltraLabel6Appearnace19
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 11)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(144, 22)
        Me.UltraLabel6.TabIndex = 332
        Me.UltraLabel6.Text = "Min. Resident Count:"
        '
        'txtNorrofenBondMinSyncCount
        '
        Me.txtNorrofenBondMinSyncCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtNorrofenBondMinSyncCount.Appearance = Appearance20
        Me.txtNorrofenBondMinSyncCount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtNorrofenBondMinSyncCount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNorrofenBondMinSyncCount.Location = New System.Drawing.Point(168, 5)
        Me.txtNorrofenBondMinSyncCount.Name = "txtNorrofenBondMinSyncCount"
        Me.txtNorrofenBondMinSyncCount.Size = New System.Drawing.Size(128, 22)
        Me.txtNorrofenBondMinSyncCount.TabIndex = 327
        Me.txtNorrofenBondMinSyncCount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkNorrofenSaveWarrantNumberOnBonds
        '
        Me.chkNorrofenSaveWarrantNumberOnBonds.AutoSize = True
        Me.chkNorrofenSaveWarrantNumberOnBonds.Location = New System.Drawing.Point(281, 35)
        Me.chkNorrofenSaveWarrantNumberOnBonds.Name = "chkNorrofenSaveWarrantNumberOnBonds"
        Me.chkNorrofenSaveWarrantNumberOnBonds.Size = New System.Drawing.Size(15, 14)
        Me.chkNorrofenSaveWarrantNumberOnBonds.TabIndex = 333
        Me.chkNorrofenSaveWarrantNumberOnBonds.UseVisualStyleBackColor = True
        '
        'lblNorrofenSaveWarrantNumberOnBonds
        '
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblNorrofenSaveWarrantNumberOnBonds.Appearance = Appearance21
        Me.lblNorrofenSaveWarrantNumberOnBonds.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNorrofenSaveWarrantNumberOnBonds.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNorrofenSaveWarrantNumberOnBonds.Location = New System.Drawing.Point(8, 32)
        Me.lblNorrofenSaveWarrantNumberOnBonds.Name = "lblNorrofenSaveWarrantNumberOnBonds"
        Me.lblNorrofenSaveWarrantNumberOnBonds.Size = New System.Drawing.Size(223, 22)
        Me.lblNorrofenSaveWarrantNumberOnBonds.TabIndex = 334
        Me.lblNorrofenSaveWarrantNumberOnBonds.Text = "Save Warrant Number on Bonds:"
        '
        'ucChargeInterfaces
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.UltraLabel148)
        Me.Controls.Add(Me.txtChargeExportFolder)
        Me.Controls.Add(Me.txtChargeImportFolder)
        Me.Controls.Add(Me.cmdChargeExportFolder)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel147)
        Me.Controls.Add(Me.cmdChargeImportFolder)
        Me.Controls.Add(Me.UltraLabel110)
        Me.Controls.Add(Me.UltraLabel149)
        Me.Controls.Add(Me.clbChargeInterfaces)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.pnlStMarysParish)
        Me.Controls.Add(Me.pnlSelvinixOptions)
        Me.Controls.Add(Me.pnlNorrofenBondChargeInterace)
        Me.Name = "ucChargeInterfaces"
        Me.Size = New System.Drawing.Size(772, 444)
        CType(Me.txtChargeImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChargeExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSelvinixOptions.ResumeLayout(False)
        Me.pnlSelvinixOptions.PerformLayout()
        CType(Me.txtSelvinixPhoneInterfacePassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelvinixPhoneInterfaceUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelvinixPhoneInterfaceServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStMarysParish.ResumeLayout(False)
        CType(Me.chkGalnoVikBondImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGalnoVikResidentImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNorrofenBondChargeInterace.ResumeLayout(False)
        Me.pnlNorrofenBondChargeInterace.PerformLayout()
        CType(Me.txtNorrofenBondMinSyncCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNorrofenSaveWarrantNumberOnBonds As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkNorrofenSaveWarrantNumberOnBonds As CheckBox
End Class
