<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSmartCardOptions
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
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmbDamagesFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbLostCardFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbStolenCardFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbSmartCardInventory = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbSmartCardPropertyGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbSmartCardFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmMaxReleaseBalance = New ucIntegerEdit()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmDamagesFeeAmount = New ucIntegerEdit()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmLostCardAmount = New ucIntegerEdit()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmStolenCardAmount = New ucIntegerEdit()
        Me.chkUseService = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSmartCardReaderPresent = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.cmbDamagesFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLostCardFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStolenCardFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSmartCardInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSmartCardPropertyGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSmartCardFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMaxReleaseBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDamagesFeeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmLostCardAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmStolenCardAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSmartCardReaderPresent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(456, 409)
        Me.UltraLabel1.TabIndex = 174
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(276, 336)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 176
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
        Appearance3.Image = My.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(84, 336)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 175
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbDamagesFund
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbDamagesFund.Appearance = Appearance4
        Me.cmbDamagesFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.SystemColors.Control
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbDamagesFund.ButtonAppearance = Appearance5
        Me.cmbDamagesFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbDamagesFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDamagesFund.Location = New System.Drawing.Point(168, 136)
        Me.cmbDamagesFund.Name = "cmbDamagesFund"
        Me.cmbDamagesFund.Size = New System.Drawing.Size(248, 22)
        Me.cmbDamagesFund.TabIndex = 323
        Me.cmbDamagesFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance6
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 136)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel2.TabIndex = 322
        Me.UltraLabel2.Text = "Damages Fund:"
        '
        'cmbLostCardFund
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbLostCardFund.Appearance = Appearance7
        Me.cmbLostCardFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.SystemColors.Control
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbLostCardFund.ButtonAppearance = Appearance8
        Me.cmbLostCardFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbLostCardFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLostCardFund.Location = New System.Drawing.Point(168, 192)
        Me.cmbLostCardFund.Name = "cmbLostCardFund"
        Me.cmbLostCardFund.Size = New System.Drawing.Size(248, 22)
        Me.cmbLostCardFund.TabIndex = 325
        Me.cmbLostCardFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance9
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 192)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel3.TabIndex = 324
        Me.UltraLabel3.Text = "Lost Fund:"
        '
        'cmbStolenCardFund
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbStolenCardFund.Appearance = Appearance10
        Me.cmbStolenCardFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.SystemColors.Control
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbStolenCardFund.ButtonAppearance = Appearance11
        Me.cmbStolenCardFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbStolenCardFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStolenCardFund.Location = New System.Drawing.Point(168, 248)
        Me.cmbStolenCardFund.Name = "cmbStolenCardFund"
        Me.cmbStolenCardFund.Size = New System.Drawing.Size(248, 22)
        Me.cmbStolenCardFund.TabIndex = 327
        Me.cmbStolenCardFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance12
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(24, 248)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel4.TabIndex = 326
        Me.UltraLabel4.Text = "Stolen Fund:"
        '
        'cmbSmartCardInventory
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSmartCardInventory.Appearance = Appearance13
        Me.cmbSmartCardInventory.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.SystemColors.Control
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSmartCardInventory.ButtonAppearance = Appearance14
        Me.cmbSmartCardInventory.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSmartCardInventory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSmartCardInventory.Location = New System.Drawing.Point(168, 72)
        Me.cmbSmartCardInventory.Name = "cmbSmartCardInventory"
        Me.cmbSmartCardInventory.Size = New System.Drawing.Size(248, 22)
        Me.cmbSmartCardInventory.TabIndex = 329
        Me.cmbSmartCardInventory.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel5.Appearance = Appearance15
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(24, 72)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel5.TabIndex = 328
        Me.UltraLabel5.Text = "Property Inventory:"
        '
        'cmbSmartCardPropertyGroup
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSmartCardPropertyGroup.Appearance = Appearance16
        Me.cmbSmartCardPropertyGroup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSmartCardPropertyGroup.ButtonAppearance = Appearance17
        Me.cmbSmartCardPropertyGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSmartCardPropertyGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSmartCardPropertyGroup.Location = New System.Drawing.Point(168, 48)
        Me.cmbSmartCardPropertyGroup.Name = "cmbSmartCardPropertyGroup"
        Me.cmbSmartCardPropertyGroup.Size = New System.Drawing.Size(248, 22)
        Me.cmbSmartCardPropertyGroup.TabIndex = 331
        Me.cmbSmartCardPropertyGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance18
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(24, 48)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel6.TabIndex = 330
        Me.UltraLabel6.Text = "Property Group:"
        '
        'cmbSmartCardFund
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSmartCardFund.Appearance = Appearance19
        Me.cmbSmartCardFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSmartCardFund.ButtonAppearance = Appearance20
        Me.cmbSmartCardFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSmartCardFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSmartCardFund.Location = New System.Drawing.Point(168, 16)
        Me.cmbSmartCardFund.Name = "cmbSmartCardFund"
        Me.cmbSmartCardFund.Size = New System.Drawing.Size(248, 22)
        Me.cmbSmartCardFund.TabIndex = 333
        Me.cmbSmartCardFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel7
        '
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance21
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(24, 16)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel7.TabIndex = 332
        Me.UltraLabel7.Text = "Smart Card Fund:"
        '
        'nmMaxReleaseBalance
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.Black
        Appearance22.TextHAlignAsString = "Right"
        Me.nmMaxReleaseBalance.Appearance = Appearance22
        Me.nmMaxReleaseBalance.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMaxReleaseBalance.CurrencyDisplay = True
        Me.nmMaxReleaseBalance.DisplayZero = False
        Me.nmMaxReleaseBalance.ForeColor = System.Drawing.Color.Black
        Me.nmMaxReleaseBalance.Location = New System.Drawing.Point(168, 104)
        Me.nmMaxReleaseBalance.MaxValue = 1000000.0R
        Me.nmMaxReleaseBalance.MinValue = 0R
        Me.nmMaxReleaseBalance.Name = "nmMaxReleaseBalance"
        Me.nmMaxReleaseBalance.Size = New System.Drawing.Size(88, 19)
        Me.nmMaxReleaseBalance.TabIndex = 334
        Me.nmMaxReleaseBalance.Text = "$0.00"
        Me.nmMaxReleaseBalance.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMaxReleaseBalance.Value = CType(0, Long)
        '
        'UltraLabel8
        '
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance23
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(24, 104)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel8.TabIndex = 335
        Me.UltraLabel8.Text = "Max Release Balance:"
        '
        'UltraLabel9
        '
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel9.Appearance = Appearance24
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(24, 160)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel9.TabIndex = 337
        Me.UltraLabel9.Text = "Damages Fee:"
        '
        'nmDamagesFeeAmount
        '
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance25.ForeColor = System.Drawing.Color.Black
        Appearance25.TextHAlignAsString = "Right"
        Me.nmDamagesFeeAmount.Appearance = Appearance25
        Me.nmDamagesFeeAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmDamagesFeeAmount.CurrencyDisplay = True
        Me.nmDamagesFeeAmount.DisplayZero = False
        Me.nmDamagesFeeAmount.ForeColor = System.Drawing.Color.Black
        Me.nmDamagesFeeAmount.Location = New System.Drawing.Point(168, 160)
        Me.nmDamagesFeeAmount.MaxValue = 1000000.0R
        Me.nmDamagesFeeAmount.MinValue = 0R
        Me.nmDamagesFeeAmount.Name = "nmDamagesFeeAmount"
        Me.nmDamagesFeeAmount.Size = New System.Drawing.Size(88, 19)
        Me.nmDamagesFeeAmount.TabIndex = 336
        Me.nmDamagesFeeAmount.Text = "$0.00"
        Me.nmDamagesFeeAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmDamagesFeeAmount.Value = CType(0, Long)
        '
        'UltraLabel10
        '
        Appearance26.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel10.Appearance = Appearance26
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(24, 216)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel10.TabIndex = 339
        Me.UltraLabel10.Text = "Lost Fee:"
        '
        'nmLostCardAmount
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance27.ForeColor = System.Drawing.Color.Black
        Appearance27.TextHAlignAsString = "Right"
        Me.nmLostCardAmount.Appearance = Appearance27
        Me.nmLostCardAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmLostCardAmount.CurrencyDisplay = True
        Me.nmLostCardAmount.DisplayZero = False
        Me.nmLostCardAmount.ForeColor = System.Drawing.Color.Black
        Me.nmLostCardAmount.Location = New System.Drawing.Point(168, 216)
        Me.nmLostCardAmount.MaxValue = 1000000.0R
        Me.nmLostCardAmount.MinValue = 0R
        Me.nmLostCardAmount.Name = "nmLostCardAmount"
        Me.nmLostCardAmount.Size = New System.Drawing.Size(88, 19)
        Me.nmLostCardAmount.TabIndex = 338
        Me.nmLostCardAmount.Text = "$0.00"
        Me.nmLostCardAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmLostCardAmount.Value = CType(0, Long)
        '
        'UltraLabel11
        '
        Appearance28.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel11.Appearance = Appearance28
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(24, 272)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel11.TabIndex = 341
        Me.UltraLabel11.Text = "Stolen Fee:"
        '
        'nmStolenCardAmount
        '
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.Black
        Appearance29.TextHAlignAsString = "Right"
        Me.nmStolenCardAmount.Appearance = Appearance29
        Me.nmStolenCardAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmStolenCardAmount.CurrencyDisplay = True
        Me.nmStolenCardAmount.DisplayZero = False
        Me.nmStolenCardAmount.ForeColor = System.Drawing.Color.Black
        Me.nmStolenCardAmount.Location = New System.Drawing.Point(168, 272)
        Me.nmStolenCardAmount.MaxValue = 1000000.0R
        Me.nmStolenCardAmount.MinValue = 0R
        Me.nmStolenCardAmount.Name = "nmStolenCardAmount"
        Me.nmStolenCardAmount.Size = New System.Drawing.Size(88, 19)
        Me.nmStolenCardAmount.TabIndex = 340
        Me.nmStolenCardAmount.Text = "$0.00"
        Me.nmStolenCardAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmStolenCardAmount.Value = CType(0, Long)
        '
        'chkUseService
        '
        Appearance30.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.FontData.Name = "Arial"
        Appearance30.FontData.SizeInPoints = 10.0!
        Appearance30.ForeColor = System.Drawing.Color.DimGray
        Me.chkUseService.Appearance = Appearance30
        Me.chkUseService.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkUseService.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseService.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseService.Location = New System.Drawing.Point(24, 296)
        Me.chkUseService.Name = "chkUseService"
        Me.chkUseService.Size = New System.Drawing.Size(157, 20)
        Me.chkUseService.TabIndex = 347
        Me.chkUseService.Text = "Use Service:"
        '
        'chkSmartCardReaderPresent
        '
        Appearance31.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 10.0!
        Appearance31.ForeColor = System.Drawing.Color.DimGray
        Me.chkSmartCardReaderPresent.Appearance = Appearance31
        Me.chkSmartCardReaderPresent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkSmartCardReaderPresent.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSmartCardReaderPresent.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSmartCardReaderPresent.Location = New System.Drawing.Point(256, 296)
        Me.chkSmartCardReaderPresent.Name = "chkSmartCardReaderPresent"
        Me.chkSmartCardReaderPresent.Size = New System.Drawing.Size(152, 20)
        Me.chkSmartCardReaderPresent.TabIndex = 348
        Me.chkSmartCardReaderPresent.Text = "Reader Present:"
        '
        'frmSmartCardOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 409)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkSmartCardReaderPresent)
        Me.Controls.Add(Me.chkUseService)
        Me.Controls.Add(Me.nmStolenCardAmount)
        Me.Controls.Add(Me.nmLostCardAmount)
        Me.Controls.Add(Me.nmDamagesFeeAmount)
        Me.Controls.Add(Me.nmMaxReleaseBalance)
        Me.Controls.Add(Me.UltraLabel11)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.cmbSmartCardFund)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.cmbSmartCardPropertyGroup)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.cmbSmartCardInventory)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmbStolenCardFund)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmbLostCardFund)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.cmbDamagesFund)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "frmSmartCardOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Smart Card Options"
        CType(Me.cmbDamagesFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLostCardFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStolenCardFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSmartCardInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSmartCardPropertyGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSmartCardFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMaxReleaseBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDamagesFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmLostCardAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmStolenCardAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSmartCardReaderPresent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbDamagesFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbLostCardFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbStolenCardFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbSmartCardInventory As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbSmartCardPropertyGroup As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbSmartCardFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nmMaxReleaseBalance As ucIntegerEdit
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmDamagesFeeAmount As ucIntegerEdit
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmLostCardAmount As ucIntegerEdit
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmStolenCardAmount As ucIntegerEdit
    Friend WithEvents chkUseService As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSmartCardReaderPresent As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
