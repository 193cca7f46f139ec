<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWRDebitCardsConfiguration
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
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWRDebitCardsConfiguration))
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
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkAllowDebtCollectionDD = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picPriorityNoneMaster = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picPriorityUserMaster = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.chkAutoTopOff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picPriorityStationMaster = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmbWRDebitCardFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.picPriorityGlobalMaster = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.picPriorityFacilityMaster = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmbDDCPropertyGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbWRCPropertyGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkUseSiteAddress = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEnableWorkReleaseDebitCards = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbIBFFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbFeeCollectionFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBillingMethod = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBillingRestriction = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtVirtualANI = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtVirtualAgentNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtANI = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtAgentNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtTransysaClientID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmWeeklyFee = New appLockdown.ucIntegerEdit()
        Me.UltraLabel219 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPhysicalLoad = New appLockdown.ucIntegerEdit()
        Me.cmbDebitLibrary = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdEditPriorities = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHistory = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1.SuspendLayout()
        CType(Me.chkAllowDebtCollectionDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoTopOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWRDebitCardFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDDCPropertyGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWRCPropertyGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseSiteAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnableWorkReleaseDebitCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIBFFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFeeCollectionFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBillingMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBillingRestriction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVirtualANI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVirtualAgentNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtANI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgentNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransysaClientID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmWeeklyFee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPhysicalLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDebitLibrary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance1.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance1
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(288, 535)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 304
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance2.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdOK.Appearance = Appearance2
        Me.cmdOK.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOK.Location = New System.Drawing.Point(128, 535)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 40)
        Me.cmdOK.TabIndex = 303
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.chkAllowDebtCollectionDD)
        Me.Panel1.Controls.Add(Me.picPriorityNoneMaster)
        Me.Panel1.Controls.Add(Me.picPriorityUserMaster)
        Me.Panel1.Controls.Add(Me.chkAutoTopOff)
        Me.Panel1.Controls.Add(Me.picPriorityStationMaster)
        Me.Panel1.Controls.Add(Me.cmbWRDebitCardFund)
        Me.Panel1.Controls.Add(Me.picPriorityGlobalMaster)
        Me.Panel1.Controls.Add(Me.UltraLabel13)
        Me.Panel1.Controls.Add(Me.picPriorityFacilityMaster)
        Me.Panel1.Controls.Add(Me.cmbDDCPropertyGroup)
        Me.Panel1.Controls.Add(Me.UltraLabel12)
        Me.Panel1.Controls.Add(Me.cmbWRCPropertyGroup)
        Me.Panel1.Controls.Add(Me.UltraLabel11)
        Me.Panel1.Controls.Add(Me.chkUseSiteAddress)
        Me.Panel1.Controls.Add(Me.chkEnableWorkReleaseDebitCards)
        Me.Panel1.Controls.Add(Me.cmbIBFFund)
        Me.Panel1.Controls.Add(Me.UltraLabel10)
        Me.Panel1.Controls.Add(Me.cmbFeeCollectionFund)
        Me.Panel1.Controls.Add(Me.UltraLabel9)
        Me.Panel1.Controls.Add(Me.cmbBillingMethod)
        Me.Panel1.Controls.Add(Me.UltraLabel8)
        Me.Panel1.Controls.Add(Me.cmbBillingRestriction)
        Me.Panel1.Controls.Add(Me.UltraLabel7)
        Me.Panel1.Controls.Add(Me.txtVirtualANI)
        Me.Panel1.Controls.Add(Me.txtVirtualAgentNumber)
        Me.Panel1.Controls.Add(Me.txtANI)
        Me.Panel1.Controls.Add(Me.txtAgentNumber)
        Me.Panel1.Controls.Add(Me.txtTransysaClientID)
        Me.Panel1.Controls.Add(Me.UltraLabel6)
        Me.Panel1.Controls.Add(Me.UltraLabel5)
        Me.Panel1.Controls.Add(Me.UltraLabel4)
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Controls.Add(Me.nmWeeklyFee)
        Me.Panel1.Controls.Add(Me.UltraLabel219)
        Me.Panel1.Controls.Add(Me.nmPhysicalLoad)
        Me.Panel1.Controls.Add(Me.cmbDebitLibrary)
        Me.Panel1.Controls.Add(Me.UltraLabel24)
        Me.Panel1.Location = New System.Drawing.Point(0, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(491, 517)
        Me.Panel1.TabIndex = 328
        '
        'chkAllowDebtCollectionDD
        '
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 10.0!
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAllowDebtCollectionDD.Appearance = Appearance3
        Me.chkAllowDebtCollectionDD.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowDebtCollectionDD.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAllowDebtCollectionDD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAllowDebtCollectionDD.Location = New System.Drawing.Point(14, 492)
        Me.chkAllowDebtCollectionDD.Name = "chkAllowDebtCollectionDD"
        Me.chkAllowDebtCollectionDD.Size = New System.Drawing.Size(352, 20)
        Me.chkAllowDebtCollectionDD.TabIndex = 364
        Me.chkAllowDebtCollectionDD.Text = "Allow Debt Collection On Deposit Transfers:"
        '
        'picPriorityNoneMaster
        '
        Appearance4.AlphaLevel = CType(125, Short)
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picPriorityNoneMaster.Appearance = Appearance4
        Me.picPriorityNoneMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityNoneMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityNoneMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityNoneMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityNoneMaster.DrawBorderShadow = True
        Me.picPriorityNoneMaster.Image = CType(resources.GetObject("picPriorityNoneMaster.Image"), Object)
        Me.picPriorityNoneMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityNoneMaster.Location = New System.Drawing.Point(418, 231)
        Me.picPriorityNoneMaster.Name = "picPriorityNoneMaster"
        Me.picPriorityNoneMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityNoneMaster.TabIndex = 334
        Me.picPriorityNoneMaster.Visible = False
        '
        'picPriorityUserMaster
        '
        Appearance5.AlphaLevel = CType(125, Short)
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picPriorityUserMaster.Appearance = Appearance5
        Me.picPriorityUserMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityUserMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityUserMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityUserMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityUserMaster.DrawBorderShadow = True
        Me.picPriorityUserMaster.Image = CType(resources.GetObject("picPriorityUserMaster.Image"), Object)
        Me.picPriorityUserMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityUserMaster.Location = New System.Drawing.Point(450, 191)
        Me.picPriorityUserMaster.Name = "picPriorityUserMaster"
        Me.picPriorityUserMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityUserMaster.TabIndex = 333
        Me.picPriorityUserMaster.Visible = False
        '
        'chkAutoTopOff
        '
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 10.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAutoTopOff.Appearance = Appearance6
        Me.chkAutoTopOff.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoTopOff.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAutoTopOff.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoTopOff.Location = New System.Drawing.Point(14, 466)
        Me.chkAutoTopOff.Name = "chkAutoTopOff"
        Me.chkAutoTopOff.Size = New System.Drawing.Size(352, 20)
        Me.chkAutoTopOff.TabIndex = 362
        Me.chkAutoTopOff.Text = "Automatic Card Top-Off:"
        '
        'picPriorityStationMaster
        '
        Appearance7.AlphaLevel = CType(125, Short)
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picPriorityStationMaster.Appearance = Appearance7
        Me.picPriorityStationMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityStationMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityStationMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityStationMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityStationMaster.DrawBorderShadow = True
        Me.picPriorityStationMaster.Image = CType(resources.GetObject("picPriorityStationMaster.Image"), Object)
        Me.picPriorityStationMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityStationMaster.Location = New System.Drawing.Point(458, 167)
        Me.picPriorityStationMaster.Name = "picPriorityStationMaster"
        Me.picPriorityStationMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityStationMaster.TabIndex = 332
        Me.picPriorityStationMaster.Visible = False
        '
        'cmbWRDebitCardFund
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbWRDebitCardFund.Appearance = Appearance8
        Me.cmbWRDebitCardFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbWRDebitCardFund.ButtonAppearance = Appearance9
        Me.cmbWRDebitCardFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbWRDebitCardFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWRDebitCardFund.Location = New System.Drawing.Point(174, 439)
        Me.cmbWRDebitCardFund.Name = "cmbWRDebitCardFund"
        Me.cmbWRDebitCardFund.Size = New System.Drawing.Size(192, 22)
        Me.cmbWRDebitCardFund.TabIndex = 360
        Me.cmbWRDebitCardFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picPriorityGlobalMaster
        '
        Appearance10.AlphaLevel = CType(125, Short)
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picPriorityGlobalMaster.Appearance = Appearance10
        Me.picPriorityGlobalMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityGlobalMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityGlobalMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityGlobalMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityGlobalMaster.DrawBorderShadow = True
        Me.picPriorityGlobalMaster.Image = CType(resources.GetObject("picPriorityGlobalMaster.Image"), Object)
        Me.picPriorityGlobalMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityGlobalMaster.Location = New System.Drawing.Point(418, 207)
        Me.picPriorityGlobalMaster.Name = "picPriorityGlobalMaster"
        Me.picPriorityGlobalMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityGlobalMaster.TabIndex = 331
        Me.picPriorityGlobalMaster.Visible = False
        '
        'UltraLabel13
        '
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel13.Appearance = Appearance11
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(14, 439)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel13.TabIndex = 361
        Me.UltraLabel13.Text = "Direct Deposit Fund:"
        '
        'picPriorityFacilityMaster
        '
        Appearance12.AlphaLevel = CType(125, Short)
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picPriorityFacilityMaster.Appearance = Appearance12
        Me.picPriorityFacilityMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityFacilityMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityFacilityMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityFacilityMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityFacilityMaster.DrawBorderShadow = True
        Me.picPriorityFacilityMaster.Image = CType(resources.GetObject("picPriorityFacilityMaster.Image"), Object)
        Me.picPriorityFacilityMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityFacilityMaster.Location = New System.Drawing.Point(386, 207)
        Me.picPriorityFacilityMaster.Name = "picPriorityFacilityMaster"
        Me.picPriorityFacilityMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityFacilityMaster.TabIndex = 330
        Me.picPriorityFacilityMaster.Visible = False
        '
        'cmbDDCPropertyGroup
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbDDCPropertyGroup.Appearance = Appearance13
        Me.cmbDDCPropertyGroup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbDDCPropertyGroup.ButtonAppearance = Appearance14
        Me.cmbDDCPropertyGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbDDCPropertyGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDDCPropertyGroup.Location = New System.Drawing.Point(174, 411)
        Me.cmbDDCPropertyGroup.Name = "cmbDDCPropertyGroup"
        Me.cmbDDCPropertyGroup.Size = New System.Drawing.Size(192, 22)
        Me.cmbDDCPropertyGroup.TabIndex = 358
        Me.cmbDDCPropertyGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel12
        '
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel12.Appearance = Appearance15
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(14, 411)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel12.TabIndex = 359
        Me.UltraLabel12.Text = "DDC Property Group:"
        '
        'cmbWRCPropertyGroup
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbWRCPropertyGroup.Appearance = Appearance16
        Me.cmbWRCPropertyGroup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbWRCPropertyGroup.ButtonAppearance = Appearance17
        Me.cmbWRCPropertyGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbWRCPropertyGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWRCPropertyGroup.Location = New System.Drawing.Point(174, 383)
        Me.cmbWRCPropertyGroup.Name = "cmbWRCPropertyGroup"
        Me.cmbWRCPropertyGroup.Size = New System.Drawing.Size(192, 22)
        Me.cmbWRCPropertyGroup.TabIndex = 356
        Me.cmbWRCPropertyGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel11
        '
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel11.Appearance = Appearance18
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(14, 383)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel11.TabIndex = 357
        Me.UltraLabel11.Text = "WRC Property Group:"
        '
        'chkUseSiteAddress
        '
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 10.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkUseSiteAddress.Appearance = Appearance19
        Me.chkUseSiteAddress.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSiteAddress.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseSiteAddress.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseSiteAddress.Location = New System.Drawing.Point(14, 357)
        Me.chkUseSiteAddress.Name = "chkUseSiteAddress"
        Me.chkUseSiteAddress.Size = New System.Drawing.Size(352, 20)
        Me.chkUseSiteAddress.TabIndex = 353
        Me.chkUseSiteAddress.Text = "Use Site Address:"
        '
        'chkEnableWorkReleaseDebitCards
        '
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 10.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEnableWorkReleaseDebitCards.Appearance = Appearance20
        Me.chkEnableWorkReleaseDebitCards.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableWorkReleaseDebitCards.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEnableWorkReleaseDebitCards.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnableWorkReleaseDebitCards.Location = New System.Drawing.Point(14, 127)
        Me.chkEnableWorkReleaseDebitCards.Name = "chkEnableWorkReleaseDebitCards"
        Me.chkEnableWorkReleaseDebitCards.Size = New System.Drawing.Size(352, 20)
        Me.chkEnableWorkReleaseDebitCards.TabIndex = 352
        Me.chkEnableWorkReleaseDebitCards.Text = "Enable Work Release:"
        '
        'cmbIBFFund
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbIBFFund.Appearance = Appearance21
        Me.cmbIBFFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbIBFFund.ButtonAppearance = Appearance22
        Me.cmbIBFFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbIBFFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIBFFund.Location = New System.Drawing.Point(174, 327)
        Me.cmbIBFFund.Name = "cmbIBFFund"
        Me.cmbIBFFund.Size = New System.Drawing.Size(192, 22)
        Me.cmbIBFFund.TabIndex = 350
        Me.cmbIBFFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel10
        '
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel10.Appearance = Appearance23
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(14, 327)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel10.TabIndex = 351
        Me.UltraLabel10.Text = "IBF Fund:"
        '
        'cmbFeeCollectionFund
        '
        Appearance24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFeeCollectionFund.Appearance = Appearance24
        Me.cmbFeeCollectionFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbFeeCollectionFund.ButtonAppearance = Appearance25
        Me.cmbFeeCollectionFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbFeeCollectionFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFeeCollectionFund.Location = New System.Drawing.Point(174, 303)
        Me.cmbFeeCollectionFund.Name = "cmbFeeCollectionFund"
        Me.cmbFeeCollectionFund.Size = New System.Drawing.Size(192, 22)
        Me.cmbFeeCollectionFund.TabIndex = 348
        Me.cmbFeeCollectionFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance26
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(14, 303)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel9.TabIndex = 349
        Me.UltraLabel9.Text = "Fee Collection Fund:"
        '
        'cmbBillingMethod
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBillingMethod.Appearance = Appearance27
        Me.cmbBillingMethod.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBillingMethod.ButtonAppearance = Appearance28
        Me.cmbBillingMethod.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBillingMethod.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBillingMethod.Location = New System.Drawing.Point(174, 255)
        Me.cmbBillingMethod.Name = "cmbBillingMethod"
        Me.cmbBillingMethod.Size = New System.Drawing.Size(192, 22)
        Me.cmbBillingMethod.TabIndex = 346
        Me.cmbBillingMethod.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel8
        '
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel8.Appearance = Appearance29
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(14, 255)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel8.TabIndex = 347
        Me.UltraLabel8.Text = "WR Billing Method:"
        '
        'cmbBillingRestriction
        '
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBillingRestriction.Appearance = Appearance30
        Me.cmbBillingRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBillingRestriction.ButtonAppearance = Appearance31
        Me.cmbBillingRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBillingRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBillingRestriction.Location = New System.Drawing.Point(174, 279)
        Me.cmbBillingRestriction.Name = "cmbBillingRestriction"
        Me.cmbBillingRestriction.Size = New System.Drawing.Size(192, 22)
        Me.cmbBillingRestriction.TabIndex = 344
        Me.cmbBillingRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel7
        '
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel7.Appearance = Appearance32
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(14, 279)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel7.TabIndex = 345
        Me.UltraLabel7.Text = "Card Billing Restriction:"
        '
        'txtVirtualANI
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtVirtualANI.Appearance = Appearance33
        Me.txtVirtualANI.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtVirtualANI.Location = New System.Drawing.Point(174, 175)
        Me.txtVirtualANI.Name = "txtVirtualANI"
        Me.txtVirtualANI.Size = New System.Drawing.Size(192, 19)
        Me.txtVirtualANI.TabIndex = 343
        Me.txtVirtualANI.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtVirtualAgentNumber
        '
        Appearance34.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtVirtualAgentNumber.Appearance = Appearance34
        Me.txtVirtualAgentNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtVirtualAgentNumber.Location = New System.Drawing.Point(174, 151)
        Me.txtVirtualAgentNumber.Name = "txtVirtualAgentNumber"
        Me.txtVirtualAgentNumber.Size = New System.Drawing.Size(192, 19)
        Me.txtVirtualAgentNumber.TabIndex = 342
        Me.txtVirtualAgentNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtANI
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtANI.Appearance = Appearance35
        Me.txtANI.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtANI.Location = New System.Drawing.Point(174, 93)
        Me.txtANI.Name = "txtANI"
        Me.txtANI.Size = New System.Drawing.Size(192, 19)
        Me.txtANI.TabIndex = 341
        Me.txtANI.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtAgentNumber
        '
        Appearance36.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtAgentNumber.Appearance = Appearance36
        Me.txtAgentNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAgentNumber.Location = New System.Drawing.Point(174, 70)
        Me.txtAgentNumber.Name = "txtAgentNumber"
        Me.txtAgentNumber.Size = New System.Drawing.Size(192, 19)
        Me.txtAgentNumber.TabIndex = 340
        Me.txtAgentNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtTransysaClientID
        '
        Appearance37.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTransysaClientID.Appearance = Appearance37
        Me.txtTransysaClientID.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTransysaClientID.Location = New System.Drawing.Point(174, 47)
        Me.txtTransysaClientID.Name = "txtTransysaClientID"
        Me.txtTransysaClientID.Size = New System.Drawing.Size(192, 19)
        Me.txtTransysaClientID.TabIndex = 339
        Me.txtTransysaClientID.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel6.Appearance = Appearance38
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(14, 175)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel6.TabIndex = 338
        Me.UltraLabel6.Text = "Virtual ANI:"
        '
        'UltraLabel5
        '
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel5.Appearance = Appearance39
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(14, 151)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel5.TabIndex = 337
        Me.UltraLabel5.Text = "Virtual Agent Number:"
        '
        'UltraLabel4
        '
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance40
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(14, 94)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel4.TabIndex = 336
        Me.UltraLabel4.Text = "ANI:"
        '
        'UltraLabel3
        '
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance41
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(14, 70)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel3.TabIndex = 335
        Me.UltraLabel3.Text = "Agent Number:"
        '
        'UltraLabel2
        '
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance42
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(14, 46)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel2.TabIndex = 334
        Me.UltraLabel2.Text = "Client ID:"
        '
        'UltraLabel1
        '
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance43
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(14, 231)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel1.TabIndex = 333
        Me.UltraLabel1.Text = "Weekly Fee:"
        '
        'nmWeeklyFee
        '
        Appearance44.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance44.ForeColor = System.Drawing.Color.Black
        Appearance44.TextHAlignAsString = "Right"
        Me.nmWeeklyFee.Appearance = Appearance44
        Me.nmWeeklyFee.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmWeeklyFee.CurrencyDisplay = True
        Me.nmWeeklyFee.DisplayZero = False
        Me.nmWeeklyFee.ForeColor = System.Drawing.Color.Black
        Me.nmWeeklyFee.Location = New System.Drawing.Point(174, 231)
        Me.nmWeeklyFee.MaxValue = 1000000.0R
        Me.nmWeeklyFee.MinValue = 0.0R
        Me.nmWeeklyFee.Name = "nmWeeklyFee"
        Me.nmWeeklyFee.Size = New System.Drawing.Size(88, 19)
        Me.nmWeeklyFee.TabIndex = 332
        Me.nmWeeklyFee.Text = "$0.00"
        Me.nmWeeklyFee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmWeeklyFee.Value = CType(0, Long)
        '
        'UltraLabel219
        '
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel219.Appearance = Appearance45
        Me.UltraLabel219.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel219.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel219.Location = New System.Drawing.Point(14, 207)
        Me.UltraLabel219.Name = "UltraLabel219"
        Me.UltraLabel219.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel219.TabIndex = 331
        Me.UltraLabel219.Text = "Physical Load:"
        '
        'nmPhysicalLoad
        '
        Appearance46.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance46.ForeColor = System.Drawing.Color.Black
        Appearance46.TextHAlignAsString = "Right"
        Me.nmPhysicalLoad.Appearance = Appearance46
        Me.nmPhysicalLoad.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPhysicalLoad.CurrencyDisplay = True
        Me.nmPhysicalLoad.DisplayZero = False
        Me.nmPhysicalLoad.ForeColor = System.Drawing.Color.Black
        Me.nmPhysicalLoad.Location = New System.Drawing.Point(174, 207)
        Me.nmPhysicalLoad.MaxValue = 1000000.0R
        Me.nmPhysicalLoad.MinValue = 0.0R
        Me.nmPhysicalLoad.Name = "nmPhysicalLoad"
        Me.nmPhysicalLoad.Size = New System.Drawing.Size(88, 19)
        Me.nmPhysicalLoad.TabIndex = 330
        Me.nmPhysicalLoad.Text = "$0.00"
        Me.nmPhysicalLoad.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPhysicalLoad.Value = CType(0, Long)
        '
        'cmbDebitLibrary
        '
        Appearance47.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbDebitLibrary.Appearance = Appearance47
        Me.cmbDebitLibrary.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbDebitLibrary.ButtonAppearance = Appearance48
        Me.cmbDebitLibrary.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbDebitLibrary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDebitLibrary.Location = New System.Drawing.Point(174, 23)
        Me.cmbDebitLibrary.Name = "cmbDebitLibrary"
        Me.cmbDebitLibrary.Size = New System.Drawing.Size(192, 22)
        Me.cmbDebitLibrary.TabIndex = 328
        Me.cmbDebitLibrary.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel24
        '
        Appearance49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel24.Appearance = Appearance49
        Me.UltraLabel24.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel24.Location = New System.Drawing.Point(14, 23)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel24.TabIndex = 329
        Me.UltraLabel24.Text = "Debit Library:"
        '
        'cmdEditPriorities
        '
        Me.cmdEditPriorities.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance50.TextHAlignAsString = "Center"
        Appearance50.TextVAlignAsString = "Middle"
        Me.cmdEditPriorities.Appearance = Appearance50
        Me.cmdEditPriorities.BackColorInternal = System.Drawing.Color.Transparent
        Me.cmdEditPriorities.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance51.TextHAlignAsString = "Center"
        Appearance51.TextVAlignAsString = "Middle"
        Me.cmdEditPriorities.HotTrackAppearance = Appearance51
        Me.cmdEditPriorities.Location = New System.Drawing.Point(12, 557)
        Me.cmdEditPriorities.Name = "cmdEditPriorities"
        Me.cmdEditPriorities.Size = New System.Drawing.Size(88, 16)
        Me.cmdEditPriorities.TabIndex = 329
        Me.cmdEditPriorities.Text = "Edit Priorities"
        Me.cmdEditPriorities.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblHistory
        '
        Me.lblHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance52.TextHAlignAsString = "Center"
        Appearance52.TextVAlignAsString = "Middle"
        Me.lblHistory.Appearance = Appearance52
        Me.lblHistory.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHistory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblHistory.HotTrackAppearance = Appearance53
        Me.lblHistory.Location = New System.Drawing.Point(403, 557)
        Me.lblHistory.Name = "lblHistory"
        Me.lblHistory.Size = New System.Drawing.Size(88, 16)
        Me.lblHistory.TabIndex = 365
        Me.lblHistory.Text = "History"
        Me.lblHistory.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmWRDebitCardsConfiguration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(492, 585)
        Me.Controls.Add(Me.lblHistory)
        Me.Controls.Add(Me.cmdEditPriorities)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdOK)
        Me.Name = "frmWRDebitCardsConfiguration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Work Release Cards"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.chkAllowDebtCollectionDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoTopOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWRDebitCardFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDDCPropertyGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWRCPropertyGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseSiteAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableWorkReleaseDebitCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIBFFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFeeCollectionFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBillingMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBillingRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVirtualANI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVirtualAgentNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtANI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgentNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransysaClientID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWeeklyFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPhysicalLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDebitLibrary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbWRDebitCardFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbDDCPropertyGroup As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbWRCPropertyGroup As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUseSiteAddress As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnableWorkReleaseDebitCards As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbIBFFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbFeeCollectionFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBillingMethod As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBillingRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtVirtualANI As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtVirtualAgentNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtANI As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtAgentNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtTransysaClientID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmWeeklyFee As ucIntegerEdit
    Friend WithEvents UltraLabel219 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPhysicalLoad As ucIntegerEdit
    Friend WithEvents cmbDebitLibrary As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel24 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkAutoTopOff As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdEditPriorities As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picPriorityNoneMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picPriorityUserMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picPriorityStationMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picPriorityGlobalMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picPriorityFacilityMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkAllowDebtCollectionDD As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblHistory As Infragistics.Win.Misc.UltraLabel
End Class
