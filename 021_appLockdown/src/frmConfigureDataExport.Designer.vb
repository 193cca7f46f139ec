<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigureDataExport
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigureDataExport))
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
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.txtDepositsExportLocation = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbDepositsFilePicker = New Infragistics.Win.Misc.UltraButton()
        Me.chkEnableDepositsExport = New System.Windows.Forms.CheckBox()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDepositsPublicKey = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtMaximumNumberOfDeposits = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDepositExportInterval = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtMessageExportInterval = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtMaximumNumberofMessages = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtMessagesPublicKey = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkEnableMessagesExport = New System.Windows.Forms.CheckBox()
        Me.cmbMessagesFilePicker = New Infragistics.Win.Misc.UltraButton()
        Me.txtMessagesExportLocation = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtDepositsExportLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepositsPublicKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaximumNumberOfDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepositExportInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessageExportInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaximumNumberofMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessagesPublicKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessagesExportLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance1.Image = My.Resources.Resources.delete24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance1
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(367, 294)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 2
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance2.Image = My.Resources.Resources.check24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance2
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(16, 294)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtDepositsExportLocation
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDepositsExportLocation.Appearance = Appearance3
        Me.txtDepositsExportLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDepositsExportLocation.Location = New System.Drawing.Point(196, 37)
        Me.txtDepositsExportLocation.Name = "txtDepositsExportLocation"
        Me.txtDepositsExportLocation.Size = New System.Drawing.Size(232, 22)
        Me.txtDepositsExportLocation.TabIndex = 179
        Me.txtDepositsExportLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance4
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(38, 40)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel2.TabIndex = 182
        Me.UltraLabel2.Text = "Export Location"
        '
        'UltraLabel1
        '
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(38, 93)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel1.TabIndex = 180
        Me.UltraLabel1.Text = "Maximum Deposits"
        '
        'cmbDepositsFilePicker
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Me.cmbDepositsFilePicker.Appearance = Appearance6
        Me.cmbDepositsFilePicker.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmbDepositsFilePicker.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.cmbDepositsFilePicker.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDepositsFilePicker.Location = New System.Drawing.Point(428, 37)
        Me.cmbDepositsFilePicker.Name = "cmbDepositsFilePicker"
        Me.cmbDepositsFilePicker.Size = New System.Drawing.Size(24, 22)
        Me.cmbDepositsFilePicker.TabIndex = 183
        Me.cmbDepositsFilePicker.TabStop = False
        Me.cmbDepositsFilePicker.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmbDepositsFilePicker.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkEnableDepositsExport
        '
        Me.chkEnableDepositsExport.AutoSize = True
        Me.chkEnableDepositsExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkEnableDepositsExport.Location = New System.Drawing.Point(12, 12)
        Me.chkEnableDepositsExport.Name = "chkEnableDepositsExport"
        Me.chkEnableDepositsExport.Size = New System.Drawing.Size(15, 14)
        Me.chkEnableDepositsExport.TabIndex = 184
        Me.chkEnableDepositsExport.UseVisualStyleBackColor = True
        '
        'UltraLabel3
        '
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance7
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(30, 10)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel3.TabIndex = 185
        Me.UltraLabel3.Text = "Enable Deposits Export"
        '
        'UltraLabel5
        '
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel5.Appearance = Appearance8
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(38, 67)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel5.TabIndex = 187
        Me.UltraLabel5.Text = "Public Key"
        '
        'txtDepositsPublicKey
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDepositsPublicKey.Appearance = Appearance9
        Me.txtDepositsPublicKey.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDepositsPublicKey.Location = New System.Drawing.Point(196, 64)
        Me.txtDepositsPublicKey.Name = "txtDepositsPublicKey"
        Me.txtDepositsPublicKey.Size = New System.Drawing.Size(232, 22)
        Me.txtDepositsPublicKey.TabIndex = 188
        Me.txtDepositsPublicKey.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtMaximumNumberOfDeposits
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtMaximumNumberOfDeposits.Appearance = Appearance10
        Me.txtMaximumNumberOfDeposits.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMaximumNumberOfDeposits.Location = New System.Drawing.Point(196, 90)
        Me.txtMaximumNumberOfDeposits.Name = "txtMaximumNumberOfDeposits"
        Me.txtMaximumNumberOfDeposits.Size = New System.Drawing.Size(232, 22)
        Me.txtMaximumNumberOfDeposits.TabIndex = 189
        Me.txtMaximumNumberOfDeposits.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel6.Appearance = Appearance11
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(38, 119)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel6.TabIndex = 190
        Me.UltraLabel6.Text = "Export Interval"
        '
        'txtDepositExportInterval
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDepositExportInterval.Appearance = Appearance12
        Me.txtDepositExportInterval.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDepositExportInterval.Location = New System.Drawing.Point(196, 116)
        Me.txtDepositExportInterval.Name = "txtDepositExportInterval"
        Me.txtDepositExportInterval.Size = New System.Drawing.Size(232, 22)
        Me.txtDepositExportInterval.TabIndex = 191
        Me.txtDepositExportInterval.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtMessageExportInterval
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtMessageExportInterval.Appearance = Appearance13
        Me.txtMessageExportInterval.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMessageExportInterval.Location = New System.Drawing.Point(197, 254)
        Me.txtMessageExportInterval.Name = "txtMessageExportInterval"
        Me.txtMessageExportInterval.Size = New System.Drawing.Size(232, 22)
        Me.txtMessageExportInterval.TabIndex = 202
        Me.txtMessageExportInterval.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance14
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(39, 257)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel4.TabIndex = 201
        Me.UltraLabel4.Text = "Export Interval"
        '
        'txtMaximumNumberofMessages
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtMaximumNumberofMessages.Appearance = Appearance15
        Me.txtMaximumNumberofMessages.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMaximumNumberofMessages.Location = New System.Drawing.Point(197, 228)
        Me.txtMaximumNumberofMessages.Name = "txtMaximumNumberofMessages"
        Me.txtMaximumNumberofMessages.Size = New System.Drawing.Size(232, 22)
        Me.txtMaximumNumberofMessages.TabIndex = 200
        Me.txtMaximumNumberofMessages.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtMessagesPublicKey
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtMessagesPublicKey.Appearance = Appearance16
        Me.txtMessagesPublicKey.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMessagesPublicKey.Location = New System.Drawing.Point(197, 202)
        Me.txtMessagesPublicKey.Name = "txtMessagesPublicKey"
        Me.txtMessagesPublicKey.Size = New System.Drawing.Size(232, 22)
        Me.txtMessagesPublicKey.TabIndex = 199
        Me.txtMessagesPublicKey.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel7
        '
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel7.Appearance = Appearance17
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(39, 205)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel7.TabIndex = 198
        Me.UltraLabel7.Text = "Public Key"
        '
        'UltraLabel8
        '
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel8.Appearance = Appearance18
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(31, 148)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(168, 24)
        Me.UltraLabel8.TabIndex = 197
        Me.UltraLabel8.Text = "Enable Messages Export"
        '
        'chkEnableMessagesExport
        '
        Me.chkEnableMessagesExport.AutoSize = True
        Me.chkEnableMessagesExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkEnableMessagesExport.Location = New System.Drawing.Point(13, 150)
        Me.chkEnableMessagesExport.Name = "chkEnableMessagesExport"
        Me.chkEnableMessagesExport.Size = New System.Drawing.Size(15, 14)
        Me.chkEnableMessagesExport.TabIndex = 196
        Me.chkEnableMessagesExport.UseVisualStyleBackColor = True
        '
        'cmbMessagesFilePicker
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Me.cmbMessagesFilePicker.Appearance = Appearance19
        Me.cmbMessagesFilePicker.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmbMessagesFilePicker.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.cmbMessagesFilePicker.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMessagesFilePicker.Location = New System.Drawing.Point(429, 175)
        Me.cmbMessagesFilePicker.Name = "cmbMessagesFilePicker"
        Me.cmbMessagesFilePicker.Size = New System.Drawing.Size(24, 22)
        Me.cmbMessagesFilePicker.TabIndex = 195
        Me.cmbMessagesFilePicker.TabStop = False
        Me.cmbMessagesFilePicker.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmbMessagesFilePicker.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtMessagesExportLocation
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtMessagesExportLocation.Appearance = Appearance20
        Me.txtMessagesExportLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMessagesExportLocation.Location = New System.Drawing.Point(197, 175)
        Me.txtMessagesExportLocation.Name = "txtMessagesExportLocation"
        Me.txtMessagesExportLocation.Size = New System.Drawing.Size(232, 22)
        Me.txtMessagesExportLocation.TabIndex = 192
        Me.txtMessagesExportLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance21
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(39, 178)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel9.TabIndex = 194
        Me.UltraLabel9.Text = "Export Location"
        '
        'UltraLabel10
        '
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel10.Appearance = Appearance22
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(39, 231)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel10.TabIndex = 193
        Me.UltraLabel10.Text = "Maximum Messages"
        '
        'frmConfigureDataExport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(480, 349)
        Me.Controls.Add(Me.txtMessageExportInterval)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.txtMaximumNumberofMessages)
        Me.Controls.Add(Me.txtMessagesPublicKey)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.chkEnableMessagesExport)
        Me.Controls.Add(Me.cmbMessagesFilePicker)
        Me.Controls.Add(Me.txtMessagesExportLocation)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.txtDepositExportInterval)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.txtMaximumNumberOfDeposits)
        Me.Controls.Add(Me.txtDepositsPublicKey)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.chkEnableDepositsExport)
        Me.Controls.Add(Me.cmbDepositsFilePicker)
        Me.Controls.Add(Me.txtDepositsExportLocation)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmConfigureDataExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure Data Export"
        Me.TopMost = True
        CType(Me.txtDepositsExportLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepositsPublicKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaximumNumberOfDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepositExportInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessageExportInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaximumNumberofMessages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessagesPublicKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessagesExportLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDepositsExportLocation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbDepositsFilePicker As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkEnableDepositsExport As System.Windows.Forms.CheckBox
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDepositsPublicKey As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMaximumNumberOfDeposits As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDepositExportInterval As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMessageExportInterval As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMaximumNumberofMessages As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMessagesPublicKey As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkEnableMessagesExport As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMessagesFilePicker As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtMessagesExportLocation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
End Class
