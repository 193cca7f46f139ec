<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayGradeEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayGradeEdit))
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPerDiemRate = New appLockdown.ucIntegerEdit()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkAutoPromote = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDaysUntilPromotion = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPayLevel = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPayRateMonthly = New appLockdown.ucIntegerEdit()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPayRateHourly = New appLockdown.ucIntegerEdit()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPayRateHourlyOvertime = New appLockdown.ucIntegerEdit()
        Me.cmbPayType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPayRateHourlyBonus = New appLockdown.ucIntegerEdit()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmMaxAssignments = New appLockdown.ucIntegerEdit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPerDiemRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoPromote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDaysUntilPromotion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPayRateMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPayRateHourly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPayRateHourlyOvertime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPayRateHourlyBonus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMaxAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel4
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance1
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(24, 16)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel4.TabIndex = 404
        Me.UltraLabel4.Text = "Name:"
        '
        'txtName
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance2.TextVAlignAsString = "Middle"
        Me.txtName.Appearance = Appearance2
        Me.txtName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(88, 16)
        Me.txtName.MaxLength = 40
        Me.txtName.Multiline = True
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(264, 22)
        Me.txtName.TabIndex = 0
        Me.txtName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblBackGround
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackGround.Appearance = Appearance3
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(392, 326)
        Me.lblBackGround.TabIndex = 405
        '
        'UltraLabel1
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance4
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 72)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel1.TabIndex = 407
        Me.UltraLabel1.Text = "Pay:"
        '
        'nmPerDiemRate
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.Black
        Appearance5.TextHAlignAsString = "Right"
        Me.nmPerDiemRate.Appearance = Appearance5
        Me.nmPerDiemRate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPerDiemRate.CurrencyDisplay = True
        Me.nmPerDiemRate.DisplayZero = False
        Me.nmPerDiemRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPerDiemRate.ForeColor = System.Drawing.Color.Black
        Me.nmPerDiemRate.Location = New System.Drawing.Point(88, 152)
        Me.nmPerDiemRate.MaxValue = 1000000.0R
        Me.nmPerDiemRate.MinValue = 0R
        Me.nmPerDiemRate.Name = "nmPerDiemRate"
        Me.nmPerDiemRate.Size = New System.Drawing.Size(80, 22)
        Me.nmPerDiemRate.TabIndex = 5
        Me.nmPerDiemRate.Text = "$0.00"
        Me.nmPerDiemRate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPerDiemRate.Value = CType(0, Long)
        '
        'UltraLabel2
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance6
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 10.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel2.Location = New System.Drawing.Point(176, 152)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(64, 22)
        Me.UltraLabel2.TabIndex = 409
        Me.UltraLabel2.Text = "per day"
        '
        'chkAutoPromote
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 10.0!
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Me.chkAutoPromote.Appearance = Appearance7
        Me.chkAutoPromote.BackColor = System.Drawing.Color.White
        Me.chkAutoPromote.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkAutoPromote.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoPromote.Location = New System.Drawing.Point(24, 232)
        Me.chkAutoPromote.Name = "chkAutoPromote"
        Me.chkAutoPromote.Size = New System.Drawing.Size(120, 16)
        Me.chkAutoPromote.TabIndex = 7
        Me.chkAutoPromote.Text = "Autopromote:"
        Me.chkAutoPromote.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtDaysUntilPromotion
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance8.TextVAlignAsString = "Middle"
        Me.txtDaysUntilPromotion.Appearance = Appearance8
        Me.txtDaysUntilPromotion.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDaysUntilPromotion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysUntilPromotion.Location = New System.Drawing.Point(208, 229)
        Me.txtDaysUntilPromotion.MaxLength = 40
        Me.txtDaysUntilPromotion.Multiline = True
        Me.txtDaysUntilPromotion.Name = "txtDaysUntilPromotion"
        Me.txtDaysUntilPromotion.Size = New System.Drawing.Size(40, 22)
        Me.txtDaysUntilPromotion.TabIndex = 8
        Me.txtDaysUntilPromotion.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance9
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(256, 229)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 22)
        Me.UltraLabel3.TabIndex = 412
        Me.UltraLabel3.Text = "days in grade"
        '
        'UltraLabel6
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance10
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(24, 44)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel6.TabIndex = 413
        Me.UltraLabel6.Text = "Level:"
        '
        'txtPayLevel
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance11.TextVAlignAsString = "Middle"
        Me.txtPayLevel.Appearance = Appearance11
        Me.txtPayLevel.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPayLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayLevel.Location = New System.Drawing.Point(88, 44)
        Me.txtPayLevel.MaxLength = 40
        Me.txtPayLevel.Multiline = True
        Me.txtPayLevel.Name = "txtPayLevel"
        Me.txtPayLevel.Size = New System.Drawing.Size(40, 22)
        Me.txtPayLevel.TabIndex = 1
        Me.txtPayLevel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance12.Image = My.Resources.delete24
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance12
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(216, 273)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 10
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance13.Image = My.Resources.check24
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance13
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(72, 273)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Appearance14.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance14
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 10.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel5.Location = New System.Drawing.Point(176, 176)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(96, 22)
        Me.UltraLabel5.TabIndex = 419
        Me.UltraLabel5.Text = "per month"
        '
        'nmPayRateMonthly
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance15.ForeColor = System.Drawing.Color.Black
        Appearance15.TextHAlignAsString = "Right"
        Me.nmPayRateMonthly.Appearance = Appearance15
        Me.nmPayRateMonthly.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPayRateMonthly.CurrencyDisplay = True
        Me.nmPayRateMonthly.DisplayZero = False
        Me.nmPayRateMonthly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPayRateMonthly.ForeColor = System.Drawing.Color.Black
        Me.nmPayRateMonthly.Location = New System.Drawing.Point(88, 176)
        Me.nmPayRateMonthly.MaxValue = 1000000.0R
        Me.nmPayRateMonthly.MinValue = 0R
        Me.nmPayRateMonthly.Name = "nmPayRateMonthly"
        Me.nmPayRateMonthly.Size = New System.Drawing.Size(80, 22)
        Me.nmPayRateMonthly.TabIndex = 6
        Me.nmPayRateMonthly.Text = "$0.00"
        Me.nmPayRateMonthly.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPayRateMonthly.Value = CType(0, Long)
        '
        'UltraLabel7
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Appearance16.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance16
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 10.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel7.Location = New System.Drawing.Point(176, 104)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(144, 22)
        Me.UltraLabel7.TabIndex = 421
        Me.UltraLabel7.Text = "per hour"
        '
        'nmPayRateHourly
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance17.ForeColor = System.Drawing.Color.Black
        Appearance17.TextHAlignAsString = "Right"
        Me.nmPayRateHourly.Appearance = Appearance17
        Me.nmPayRateHourly.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPayRateHourly.CurrencyDisplay = True
        Me.nmPayRateHourly.DisplayZero = False
        Me.nmPayRateHourly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPayRateHourly.ForeColor = System.Drawing.Color.Black
        Me.nmPayRateHourly.Location = New System.Drawing.Point(88, 104)
        Me.nmPayRateHourly.MaxValue = 1000000.0R
        Me.nmPayRateHourly.MinValue = 0R
        Me.nmPayRateHourly.Name = "nmPayRateHourly"
        Me.nmPayRateHourly.Size = New System.Drawing.Size(80, 22)
        Me.nmPayRateHourly.TabIndex = 3
        Me.nmPayRateHourly.Text = "$0.00"
        Me.nmPayRateHourly.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPayRateHourly.Value = CType(0, Long)
        '
        'UltraLabel8
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Appearance18.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance18
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 10.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel8.Location = New System.Drawing.Point(176, 128)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(144, 22)
        Me.UltraLabel8.TabIndex = 423
        Me.UltraLabel8.Text = "per hour overtime"
        '
        'nmPayRateHourlyOvertime
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance19.ForeColor = System.Drawing.Color.Black
        Appearance19.TextHAlignAsString = "Right"
        Me.nmPayRateHourlyOvertime.Appearance = Appearance19
        Me.nmPayRateHourlyOvertime.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPayRateHourlyOvertime.CurrencyDisplay = True
        Me.nmPayRateHourlyOvertime.DisplayZero = False
        Me.nmPayRateHourlyOvertime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPayRateHourlyOvertime.ForeColor = System.Drawing.Color.Black
        Me.nmPayRateHourlyOvertime.Location = New System.Drawing.Point(88, 128)
        Me.nmPayRateHourlyOvertime.MaxValue = 1000000.0R
        Me.nmPayRateHourlyOvertime.MinValue = 0R
        Me.nmPayRateHourlyOvertime.Name = "nmPayRateHourlyOvertime"
        Me.nmPayRateHourlyOvertime.Size = New System.Drawing.Size(80, 22)
        Me.nmPayRateHourlyOvertime.TabIndex = 4
        Me.nmPayRateHourlyOvertime.Text = "$0.00"
        Me.nmPayRateHourlyOvertime.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPayRateHourlyOvertime.Value = CType(0, Long)
        '
        'cmbPayType
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPayType.Appearance = Appearance20
        Me.cmbPayType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPayType.ButtonAppearance = Appearance21
        Me.cmbPayType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPayType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPayType.Location = New System.Drawing.Point(88, 72)
        Me.cmbPayType.Name = "cmbPayType"
        Me.cmbPayType.Size = New System.Drawing.Size(232, 22)
        Me.cmbPayType.TabIndex = 2
        Me.cmbPayType.TabStop = False
        Me.cmbPayType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Appearance22.TextHAlignAsString = "Right"
        Appearance22.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance22
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(152, 229)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(48, 22)
        Me.UltraLabel9.TabIndex = 425
        Me.UltraLabel9.Text = "after"
        '
        'UltraLabel10
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Appearance23.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance23
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 10.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel10.Location = New System.Drawing.Point(176, 200)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(128, 22)
        Me.UltraLabel10.TabIndex = 427
        Me.UltraLabel10.Text = "per bonus hour"
        '
        'nmPayRateHourlyBonus
        '
        Appearance24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance24.ForeColor = System.Drawing.Color.Black
        Appearance24.TextHAlignAsString = "Right"
        Me.nmPayRateHourlyBonus.Appearance = Appearance24
        Me.nmPayRateHourlyBonus.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPayRateHourlyBonus.CurrencyDisplay = True
        Me.nmPayRateHourlyBonus.DisplayZero = False
        Me.nmPayRateHourlyBonus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPayRateHourlyBonus.ForeColor = System.Drawing.Color.Black
        Me.nmPayRateHourlyBonus.Location = New System.Drawing.Point(88, 200)
        Me.nmPayRateHourlyBonus.MaxValue = 1000000.0R
        Me.nmPayRateHourlyBonus.MinValue = 0R
        Me.nmPayRateHourlyBonus.Name = "nmPayRateHourlyBonus"
        Me.nmPayRateHourlyBonus.Size = New System.Drawing.Size(80, 22)
        Me.nmPayRateHourlyBonus.TabIndex = 426
        Me.nmPayRateHourlyBonus.Text = "$0.00"
        Me.nmPayRateHourlyBonus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPayRateHourlyBonus.Value = CType(0, Long)
        '
        'UltraLabel11
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel11.Appearance = Appearance25
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel11.Location = New System.Drawing.Point(152, 44)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel11.TabIndex = 429
        Me.UltraLabel11.Text = "Max Assignments:"
        '
        'nmMaxAssignments
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance26.ForeColor = System.Drawing.Color.Black
        Appearance26.TextHAlignAsString = "Right"
        Me.nmMaxAssignments.Appearance = Appearance26
        Me.nmMaxAssignments.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMaxAssignments.CurrencyDisplay = False
        Me.nmMaxAssignments.DisplayZero = False
        Me.nmMaxAssignments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMaxAssignments.ForeColor = System.Drawing.Color.Black
        Me.nmMaxAssignments.Location = New System.Drawing.Point(280, 43)
        Me.nmMaxAssignments.MaxValue = 1000000.0R
        Me.nmMaxAssignments.MinValue = 0R
        Me.nmMaxAssignments.Name = "nmMaxAssignments"
        Me.nmMaxAssignments.Size = New System.Drawing.Size(72, 22)
        Me.nmMaxAssignments.TabIndex = 428
        Me.nmMaxAssignments.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMaxAssignments.Value = CType(0, Long)
        '
        'frmPayGradeEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 326)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraLabel11)
        Me.Controls.Add(Me.nmMaxAssignments)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.nmPayRateHourlyBonus)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.cmbPayType)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.nmPayRateHourlyOvertime)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.nmPayRateHourly)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.nmPayRateMonthly)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtPayLevel)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.txtDaysUntilPromotion)
        Me.Controls.Add(Me.chkAutoPromote)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.nmPerDiemRate)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblBackGround)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPayGradeEdit"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Pay Grade"
        Me.TopMost = True
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPerDiemRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoPromote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDaysUntilPromotion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPayRateMonthly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPayRateHourly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPayRateHourlyOvertime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPayRateHourlyBonus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMaxAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPerDiemRate As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtDaysUntilPromotion As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPayLevel As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkAutoPromote As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPayRateMonthly As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPayRateHourly As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPayRateHourlyOvertime As appLockdown.ucIntegerEdit
    Friend WithEvents cmbPayType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPayRateHourlyBonus As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmMaxAssignments As ucIntegerEdit
End Class
