<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBondingInterfaces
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucBondingInterfaces))
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel149 = New Infragistics.Win.Misc.UltraLabel()
        Me.clbBondingInterfaces = New System.Windows.Forms.CheckedListBox()
        Me.lblNoneChosen = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel147 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlSpillmanWS62plus = New System.Windows.Forms.Panel()
        Me.cmbSpillmanWS62PlusBondingAgencyFrom = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel404 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSpillmanWS62PlusBondingUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSpillmanWS62PlusBondingPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtSpillmanWS62PlusBondingEndpoint = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlFileBasedSettings = New System.Windows.Forms.Panel()
        Me.chkReAddCancelledBonds = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdBondInterfaceImportFolder = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel117 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBondImportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbFileBasedDefaultBondAgency = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.ucBondMapping = New appLockdown.ucBondMapping()
        Me.chkSpillmaBondUseOptionalAmount = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pnlSpillmanWS62plus.SuspendLayout()
        CType(Me.cmbSpillmanWS62PlusBondingAgencyFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSpillmanWS62PlusBondingDefaultBondAgency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpillmanWS62PlusBondingUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpillmanWS62PlusBondingPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpillmanWS62PlusBondingEndpoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFileBasedSettings.SuspendLayout()
        CType(Me.chkReAddCancelledBonds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBondImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFileBasedDefaultBondAgency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSpillmaBondUseOptionalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.UltraLabel1.Size = New System.Drawing.Size(1040, 680)
        Me.UltraLabel1.TabIndex = 317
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
        Me.UltraLabel149.TabIndex = 319
        Me.UltraLabel149.Text = "Active Interface:"
        '
        'clbBondingInterfaces
        '
        Me.clbBondingInterfaces.CheckOnClick = True
        Me.clbBondingInterfaces.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clbBondingInterfaces.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.clbBondingInterfaces.Location = New System.Drawing.Point(24, 48)
        Me.clbBondingInterfaces.Name = "clbBondingInterfaces"
        Me.clbBondingInterfaces.Size = New System.Drawing.Size(264, 327)
        Me.clbBondingInterfaces.TabIndex = 318
        '
        'lblNoneChosen
        '
        Appearance3.ForeColor = System.Drawing.Color.Silver
        Appearance3.TextHAlignAsString = "Center"
        Me.lblNoneChosen.Appearance = Appearance3
        Me.lblNoneChosen.BackColorInternal = System.Drawing.Color.White
        Me.lblNoneChosen.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoneChosen.Location = New System.Drawing.Point(392, 56)
        Me.lblNoneChosen.Name = "lblNoneChosen"
        Me.lblNoneChosen.Size = New System.Drawing.Size(304, 320)
        Me.lblNoneChosen.TabIndex = 328
        Me.lblNoneChosen.Text = "This interface has no special options to configure."
        '
        'UltraLabel147
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel147.Appearance = Appearance4
        Me.UltraLabel147.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel147.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel147.Location = New System.Drawing.Point(368, 16)
        Me.UltraLabel147.Name = "UltraLabel147"
        Me.UltraLabel147.Size = New System.Drawing.Size(272, 24)
        Me.UltraLabel147.TabIndex = 329
        Me.UltraLabel147.Text = "Interface Specific Options:"
        '
        'pnlSpillmanWS62plus
        '
        Me.pnlSpillmanWS62plus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSpillmanWS62plus.Controls.Add(Me.chkSpillmaBondUseOptionalAmount)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.cmbSpillmanWS62PlusBondingAgencyFrom)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.UltraLabel3)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.cmbSpillmanWS62PlusBondingDefaultBondAgency)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.UltraLabel404)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.txtSpillmanWS62PlusBondingUserName)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.UltraLabel7)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.txtSpillmanWS62PlusBondingPassword)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.txtSpillmanWS62PlusBondingEndpoint)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.UltraLabel9)
        Me.pnlSpillmanWS62plus.Controls.Add(Me.UltraLabel8)
        Me.pnlSpillmanWS62plus.Location = New System.Drawing.Point(392, 56)
        Me.pnlSpillmanWS62plus.Name = "pnlSpillmanWS62plus"
        Me.pnlSpillmanWS62plus.Size = New System.Drawing.Size(304, 220)
        Me.pnlSpillmanWS62plus.TabIndex = 330
        '
        'cmbSpillmanWS62PlusBondingAgencyFrom
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.Appearance = Appearance5
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.ButtonAppearance = Appearance6
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.Location = New System.Drawing.Point(53, 159)
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.Name = "cmbSpillmanWS62PlusBondingAgencyFrom"
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.Size = New System.Drawing.Size(240, 22)
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.TabIndex = 334
        Me.cmbSpillmanWS62PlusBondingAgencyFrom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance7
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 133)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(176, 24)
        Me.UltraLabel3.TabIndex = 333
        Me.UltraLabel3.Text = "Agency from:"
        '
        'cmbSpillmanWS62PlusBondingDefaultBondAgency
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.Appearance = Appearance8
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.ButtonAppearance = Appearance9
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.Location = New System.Drawing.Point(53, 105)
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.Name = "cmbSpillmanWS62PlusBondingDefaultBondAgency"
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.Size = New System.Drawing.Size(240, 22)
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.TabIndex = 332
        Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel404
        '
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel404.Appearance = Appearance10
        Me.UltraLabel404.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel404.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel404.Location = New System.Drawing.Point(8, 81)
        Me.UltraLabel404.Name = "UltraLabel404"
        Me.UltraLabel404.Size = New System.Drawing.Size(176, 24)
        Me.UltraLabel404.TabIndex = 331
        Me.UltraLabel404.Text = "Default Bond Agency:"
        '
        'txtSpillmanWS62PlusBondingUserName
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS62PlusBondingUserName.Appearance = Appearance11
        Me.txtSpillmanWS62PlusBondingUserName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS62PlusBondingUserName.Location = New System.Drawing.Point(112, 32)
        Me.txtSpillmanWS62PlusBondingUserName.Name = "txtSpillmanWS62PlusBondingUserName"
        Me.txtSpillmanWS62PlusBondingUserName.Size = New System.Drawing.Size(176, 19)
        Me.txtSpillmanWS62PlusBondingUserName.TabIndex = 327
        Me.txtSpillmanWS62PlusBondingUserName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel7
        '
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel7.Appearance = Appearance12
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(8, 32)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel7.TabIndex = 330
        Me.UltraLabel7.Text = "User Name*:"
        '
        'txtSpillmanWS62PlusBondingPassword
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS62PlusBondingPassword.Appearance = Appearance13
        Me.txtSpillmanWS62PlusBondingPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS62PlusBondingPassword.Location = New System.Drawing.Point(112, 56)
        Me.txtSpillmanWS62PlusBondingPassword.Name = "txtSpillmanWS62PlusBondingPassword"
        Me.txtSpillmanWS62PlusBondingPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSpillmanWS62PlusBondingPassword.Size = New System.Drawing.Size(176, 19)
        Me.txtSpillmanWS62PlusBondingPassword.TabIndex = 329
        Me.txtSpillmanWS62PlusBondingPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSpillmanWS62PlusBondingEndpoint
        '
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS62PlusBondingEndpoint.Appearance = Appearance14
        Me.txtSpillmanWS62PlusBondingEndpoint.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS62PlusBondingEndpoint.Location = New System.Drawing.Point(112, 8)
        Me.txtSpillmanWS62PlusBondingEndpoint.Name = "txtSpillmanWS62PlusBondingEndpoint"
        Me.txtSpillmanWS62PlusBondingEndpoint.Size = New System.Drawing.Size(176, 19)
        Me.txtSpillmanWS62PlusBondingEndpoint.TabIndex = 326
        Me.txtSpillmanWS62PlusBondingEndpoint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance15
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel9.TabIndex = 325
        Me.UltraLabel9.Text = "Endpoint:"
        '
        'UltraLabel8
        '
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel8.Appearance = Appearance16
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 56)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel8.TabIndex = 328
        Me.UltraLabel8.Text = "Password*:"
        '
        'pnlFileBasedSettings
        '
        Me.pnlFileBasedSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFileBasedSettings.Controls.Add(Me.chkReAddCancelledBonds)
        Me.pnlFileBasedSettings.Controls.Add(Me.cmdBondInterfaceImportFolder)
        Me.pnlFileBasedSettings.Controls.Add(Me.UltraLabel117)
        Me.pnlFileBasedSettings.Controls.Add(Me.txtBondImportFolder)
        Me.pnlFileBasedSettings.Controls.Add(Me.cmbFileBasedDefaultBondAgency)
        Me.pnlFileBasedSettings.Controls.Add(Me.UltraLabel2)
        Me.pnlFileBasedSettings.Location = New System.Drawing.Point(392, 56)
        Me.pnlFileBasedSettings.Name = "pnlFileBasedSettings"
        Me.pnlFileBasedSettings.Size = New System.Drawing.Size(304, 160)
        Me.pnlFileBasedSettings.TabIndex = 331
        '
        'chkReAddCancelledBonds
        '
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 9.75!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReAddCancelledBonds.Appearance = Appearance17
        Me.chkReAddCancelledBonds.BackColor = System.Drawing.Color.Transparent
        Me.chkReAddCancelledBonds.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkReAddCancelledBonds.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkReAddCancelledBonds.Location = New System.Drawing.Point(8, 118)
        Me.chkReAddCancelledBonds.Name = "chkReAddCancelledBonds"
        Me.chkReAddCancelledBonds.Size = New System.Drawing.Size(280, 20)
        Me.chkReAddCancelledBonds.TabIndex = 584
        Me.chkReAddCancelledBonds.Text = "Re-Add Cancelled Bonds:"
        Me.chkReAddCancelledBonds.Visible = False
        '
        'cmdBondInterfaceImportFolder
        '
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance18.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Me.cmdBondInterfaceImportFolder.Appearance = Appearance18
        Me.cmdBondInterfaceImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdBondInterfaceImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdBondInterfaceImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBondInterfaceImportFolder.Location = New System.Drawing.Point(272, 32)
        Me.cmdBondInterfaceImportFolder.Name = "cmdBondInterfaceImportFolder"
        Me.cmdBondInterfaceImportFolder.ShowFocusRect = False
        Me.cmdBondInterfaceImportFolder.ShowOutline = False
        Me.cmdBondInterfaceImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdBondInterfaceImportFolder.TabIndex = 447
        Me.cmdBondInterfaceImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel117
        '
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel117.Appearance = Appearance19
        Me.UltraLabel117.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel117.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel117.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel117.Name = "UltraLabel117"
        Me.UltraLabel117.Size = New System.Drawing.Size(135, 24)
        Me.UltraLabel117.TabIndex = 446
        Me.UltraLabel117.Text = "Bond Import Folder:"
        '
        'txtBondImportFolder
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBondImportFolder.Appearance = Appearance20
        Me.txtBondImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBondImportFolder.Location = New System.Drawing.Point(16, 32)
        Me.txtBondImportFolder.Name = "txtBondImportFolder"
        Me.txtBondImportFolder.Size = New System.Drawing.Size(256, 19)
        Me.txtBondImportFolder.TabIndex = 445
        Me.txtBondImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbFileBasedDefaultBondAgency
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFileBasedDefaultBondAgency.Appearance = Appearance21
        Me.cmbFileBasedDefaultBondAgency.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbFileBasedDefaultBondAgency.ButtonAppearance = Appearance22
        Me.cmbFileBasedDefaultBondAgency.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbFileBasedDefaultBondAgency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFileBasedDefaultBondAgency.Location = New System.Drawing.Point(16, 82)
        Me.cmbFileBasedDefaultBondAgency.Name = "cmbFileBasedDefaultBondAgency"
        Me.cmbFileBasedDefaultBondAgency.Size = New System.Drawing.Size(272, 22)
        Me.cmbFileBasedDefaultBondAgency.TabIndex = 332
        Me.cmbFileBasedDefaultBondAgency.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance23
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 58)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(176, 24)
        Me.UltraLabel2.TabIndex = 331
        Me.UltraLabel2.Text = "Default Bond Agency:"
        '
        'ucBondMapping
        '
        Me.ucBondMapping.BackColor = System.Drawing.Color.White
        Me.ucBondMapping.Location = New System.Drawing.Point(392, 222)
        Me.ucBondMapping.Name = "ucBondMapping"
        Me.ucBondMapping.Size = New System.Drawing.Size(304, 154)
        Me.ucBondMapping.TabIndex = 332
        Me.ucBondMapping.Visible = False
        '
        'chkSpillmaBondUseOptionalAmount
        '
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 9.75!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSpillmaBondUseOptionalAmount.Appearance = Appearance24
        Me.chkSpillmaBondUseOptionalAmount.BackColor = System.Drawing.Color.Transparent
        Me.chkSpillmaBondUseOptionalAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSpillmaBondUseOptionalAmount.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSpillmaBondUseOptionalAmount.Location = New System.Drawing.Point(8, 187)
        Me.chkSpillmaBondUseOptionalAmount.Name = "chkSpillmaBondUseOptionalAmount"
        Me.chkSpillmaBondUseOptionalAmount.Size = New System.Drawing.Size(285, 20)
        Me.chkSpillmaBondUseOptionalAmount.TabIndex = 586
        Me.chkSpillmaBondUseOptionalAmount.Text = "Use Optional Amount"
        '
        'ucBondingInterfaces
        '
        Me.Controls.Add(Me.ucBondMapping)
        Me.Controls.Add(Me.pnlFileBasedSettings)
        Me.Controls.Add(Me.pnlSpillmanWS62plus)
        Me.Controls.Add(Me.UltraLabel147)
        Me.Controls.Add(Me.lblNoneChosen)
        Me.Controls.Add(Me.UltraLabel149)
        Me.Controls.Add(Me.clbBondingInterfaces)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucBondingInterfaces"
        Me.Size = New System.Drawing.Size(1040, 680)
        Me.pnlSpillmanWS62plus.ResumeLayout(False)
        Me.pnlSpillmanWS62plus.PerformLayout()
        CType(Me.cmbSpillmanWS62PlusBondingAgencyFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSpillmanWS62PlusBondingDefaultBondAgency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS62PlusBondingUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS62PlusBondingPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS62PlusBondingEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFileBasedSettings.ResumeLayout(False)
        Me.pnlFileBasedSettings.PerformLayout()
        CType(Me.chkReAddCancelledBonds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBondImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFileBasedDefaultBondAgency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSpillmaBondUseOptionalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel149 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents clbBondingInterfaces As System.Windows.Forms.CheckedListBox
    Friend WithEvents UltraLabel147 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel404 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlSpillmanWS62plus As System.Windows.Forms.Panel
    Friend WithEvents lblNoneChosen As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbSpillmanWS62PlusBondingDefaultBondAgency As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtSpillmanWS62PlusBondingUserName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSpillmanWS62PlusBondingPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSpillmanWS62PlusBondingEndpoint As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents pnlFileBasedSettings As Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbFileBasedDefaultBondAgency As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel117 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBondImportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdBondInterfaceImportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ucBondMapping As ucBondMapping
    Friend WithEvents chkReAddCancelledBonds As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbSpillmanWS62PlusBondingAgencyFrom As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSpillmaBondUseOptionalAmount As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
