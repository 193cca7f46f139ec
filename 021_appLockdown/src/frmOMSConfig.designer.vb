<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmOMSConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents chkOMSEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCommissaryCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbFullSync As Infragistics.Win.UltraWinEditors.UltraComboEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.chkOMSEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCommissaryCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbFullSync = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCommissaryCreditCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtWebDepositsCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtATMDepositCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPartialSync = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAccountingURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtBookingURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtJailLocation = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.chkOMSEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommissaryCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFullSync, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommissaryCreditCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebDepositsCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtATMDepositCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPartialSync, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountingURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBookingURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJailLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkOMSEnabled
        '
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkOMSEnabled.Appearance = Appearance2
        Me.chkOMSEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkOMSEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOMSEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOMSEnabled.Location = New System.Drawing.Point(16, 16)
        Me.chkOMSEnabled.Name = "chkOMSEnabled"
        Me.chkOMSEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkOMSEnabled.TabIndex = 458
        Me.chkOMSEnabled.Text = "OMS Enabled"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance17.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance17.Image = My.Resources.Resources.delete24
        Appearance17.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance17
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(187, 357)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 464
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = My.Resources.Resources.check24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance1
        Me.cmdSave.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(67, 357)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 463
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel6.Appearance = Appearance10
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(16, 178)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(216, 24)
        Me.UltraLabel6.TabIndex = 484
        Me.UltraLabel6.Text = "Transaction Codes"
        '
        'txtCommissaryCode
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCommissaryCode.Appearance = Appearance22
        Me.txtCommissaryCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCommissaryCode.Location = New System.Drawing.Point(154, 208)
        Me.txtCommissaryCode.Name = "txtCommissaryCode"
        Me.txtCommissaryCode.Size = New System.Drawing.Size(40, 19)
        Me.txtCommissaryCode.TabIndex = 482
        Me.txtCommissaryCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbFullSync
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFullSync.Appearance = Appearance9
        Me.cmbFullSync.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbFullSync.ButtonAppearance = Appearance14
        Me.cmbFullSync.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbFullSync.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmbFullSync.Location = New System.Drawing.Point(143, 48)
        Me.cmbFullSync.Name = "cmbFullSync"
        Me.cmbFullSync.Size = New System.Drawing.Size(145, 19)
        Me.cmbFullSync.TabIndex = 496
        Me.cmbFullSync.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance58.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance58
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(367, 409)
        Me.UltraLabel1.TabIndex = 462
        '
        'UltraLabel2
        '
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance20.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance20
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 208)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(123, 24)
        Me.UltraLabel2.TabIndex = 497
        Me.UltraLabel2.Text = "Commissary:"
        '
        'UltraLabel3
        '
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance7
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(-1, 238)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(140, 24)
        Me.UltraLabel3.TabIndex = 498
        Me.UltraLabel3.Text = "Commissary Credit:"
        '
        'UltraLabel4
        '
        Appearance59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance59.TextHAlignAsString = "Right"
        Me.UltraLabel4.Appearance = Appearance59
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(-1, 268)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(140, 24)
        Me.UltraLabel4.TabIndex = 499
        Me.UltraLabel4.Text = "Web Deposit:"
        '
        'UltraLabel5
        '
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance15.TextHAlignAsString = "Right"
        Me.UltraLabel5.Appearance = Appearance15
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(-1, 298)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(140, 24)
        Me.UltraLabel5.TabIndex = 500
        Me.UltraLabel5.Text = "ATM Deposit:"
        '
        'txtCommissaryCreditCode
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCommissaryCreditCode.Appearance = Appearance16
        Me.txtCommissaryCreditCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCommissaryCreditCode.Location = New System.Drawing.Point(154, 237)
        Me.txtCommissaryCreditCode.Name = "txtCommissaryCreditCode"
        Me.txtCommissaryCreditCode.Size = New System.Drawing.Size(40, 19)
        Me.txtCommissaryCreditCode.TabIndex = 501
        Me.txtCommissaryCreditCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtWebDepositsCode
        '
        Appearance24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWebDepositsCode.Appearance = Appearance24
        Me.txtWebDepositsCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWebDepositsCode.Location = New System.Drawing.Point(154, 268)
        Me.txtWebDepositsCode.Name = "txtWebDepositsCode"
        Me.txtWebDepositsCode.Size = New System.Drawing.Size(40, 19)
        Me.txtWebDepositsCode.TabIndex = 502
        Me.txtWebDepositsCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtATMDepositCode
        '
        Appearance63.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtATMDepositCode.Appearance = Appearance63
        Me.txtATMDepositCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtATMDepositCode.Location = New System.Drawing.Point(154, 297)
        Me.txtATMDepositCode.Name = "txtATMDepositCode"
        Me.txtATMDepositCode.Size = New System.Drawing.Size(40, 19)
        Me.txtATMDepositCode.TabIndex = 503
        Me.txtATMDepositCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel7
        '
        Appearance61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel7.Appearance = Appearance61
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(16, 48)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(123, 24)
        Me.UltraLabel7.TabIndex = 504
        Me.UltraLabel7.Text = "Full Sync:"
        '
        'UltraLabel8
        '
        Appearance60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel8.Appearance = Appearance60
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(16, 73)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(123, 24)
        Me.UltraLabel8.TabIndex = 506
        Me.UltraLabel8.Text = "Partial Sync:"
        '
        'cmbPartialSync
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPartialSync.Appearance = Appearance3
        Me.cmbPartialSync.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPartialSync.ButtonAppearance = Appearance4
        Me.cmbPartialSync.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPartialSync.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmbPartialSync.Location = New System.Drawing.Point(143, 73)
        Me.cmbPartialSync.Name = "cmbPartialSync"
        Me.cmbPartialSync.Size = New System.Drawing.Size(145, 19)
        Me.cmbPartialSync.TabIndex = 505
        Me.cmbPartialSync.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance5
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 98)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(123, 24)
        Me.UltraLabel9.TabIndex = 507
        Me.UltraLabel9.Text = "Accounting URL:"
        '
        'txtAccountingURL
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtAccountingURL.Appearance = Appearance6
        Me.txtAccountingURL.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAccountingURL.Location = New System.Drawing.Point(143, 97)
        Me.txtAccountingURL.Name = "txtAccountingURL"
        Me.txtAccountingURL.Size = New System.Drawing.Size(145, 19)
        Me.txtAccountingURL.TabIndex = 508
        Me.txtAccountingURL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtBookingURL
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBookingURL.Appearance = Appearance8
        Me.txtBookingURL.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBookingURL.Location = New System.Drawing.Point(143, 122)
        Me.txtBookingURL.Name = "txtBookingURL"
        Me.txtBookingURL.Size = New System.Drawing.Size(145, 19)
        Me.txtBookingURL.TabIndex = 510
        Me.txtBookingURL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel10
        '
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel10.Appearance = Appearance11
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(16, 123)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(123, 24)
        Me.UltraLabel10.TabIndex = 509
        Me.UltraLabel10.Text = "Booking URL:"
        '
        'txtJailLocation
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtJailLocation.Appearance = Appearance12
        Me.txtJailLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtJailLocation.Location = New System.Drawing.Point(143, 147)
        Me.txtJailLocation.Name = "txtJailLocation"
        Me.txtJailLocation.Size = New System.Drawing.Size(145, 19)
        Me.txtJailLocation.TabIndex = 512
        Me.txtJailLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel11
        '
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel11.Appearance = Appearance13
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(16, 148)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(123, 24)
        Me.UltraLabel11.TabIndex = 511
        Me.UltraLabel11.Text = "Jail Location:"
        '
        'frmOMSConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(367, 409)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtJailLocation)
        Me.Controls.Add(Me.UltraLabel11)
        Me.Controls.Add(Me.txtBookingURL)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.txtAccountingURL)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.cmbPartialSync)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.txtATMDepositCode)
        Me.Controls.Add(Me.txtWebDepositsCode)
        Me.Controls.Add(Me.txtCommissaryCreditCode)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cmbFullSync)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.txtCommissaryCode)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.chkOMSEnabled)
        Me.Controls.Add(Me.UltraLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOMSConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "OMS Interface Config"
        Me.TopMost = True
        CType(Me.chkOMSEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommissaryCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFullSync, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommissaryCreditCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebDepositsCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtATMDepositCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPartialSync, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountingURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBookingURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJailLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCommissaryCreditCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtWebDepositsCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtATMDepositCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbPartialSync As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAccountingURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBookingURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtJailLocation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
End Class
