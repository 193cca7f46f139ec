<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendingMachineEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVendingMachineEdit))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInventory = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbPricelist = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.picInactive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblInactive = New Infragistics.Win.Misc.UltraLabel()
        Me.picActive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblActive = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbVendingLocations = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblLocations = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbWebVendingMachines = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPricelist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendingLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWebVendingMachines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = Global.appLockdown.My.Resources.Resources.check24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdOK.Appearance = Appearance1
        Me.cmdOK.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOK.Location = New System.Drawing.Point(107, 273)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 40)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "Save"
        Me.cmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(266, 273)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "Cancel"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtName
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtName.Appearance = Appearance3
        Me.txtName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(149, 57)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Nullable = False
        Me.txtName.Size = New System.Drawing.Size(328, 22)
        Me.txtName.TabIndex = 0
        Me.txtName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance4.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance4
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 60)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel4.TabIndex = 360
        Me.UltraLabel4.Text = "Name:"
        '
        'UltraLabel2
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance11.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance11
        Me.UltraLabel2.BorderStyleOuter = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(501, 334)
        Me.UltraLabel2.TabIndex = 362
        '
        'UltraLabel1
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance12.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance12
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 88)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel1.TabIndex = 364
        Me.UltraLabel1.Text = "Unique ID:"
        '
        'UltraLabel3
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance23.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance23
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(12, 146)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel3.TabIndex = 366
        Me.UltraLabel3.Text = "Inventory:"
        '
        'UltraLabel6
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance24.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance24.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance24
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(12, 174)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel6.TabIndex = 368
        Me.UltraLabel6.Text = "Pricelist:"
        '
        'cmbInventory
        '
        Appearance46.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInventory.Appearance = Appearance46
        Me.cmbInventory.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance47.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInventory.ButtonAppearance = Appearance47
        Me.cmbInventory.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbInventory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventory.Location = New System.Drawing.Point(149, 143)
        Me.cmbInventory.Name = "cmbInventory"
        Me.cmbInventory.Size = New System.Drawing.Size(328, 22)
        Me.cmbInventory.TabIndex = 2
        Me.cmbInventory.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbPricelist
        '
        Appearance42.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPricelist.Appearance = Appearance42
        Me.cmbPricelist.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPricelist.ButtonAppearance = Appearance6
        Me.cmbPricelist.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbPricelist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPricelist.Location = New System.Drawing.Point(149, 171)
        Me.cmbPricelist.Name = "cmbPricelist"
        Me.cmbPricelist.Size = New System.Drawing.Size(328, 22)
        Me.cmbPricelist.TabIndex = 3
        Me.cmbPricelist.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picInactive
        '
        Me.picInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance5.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.picInactive.Appearance = Appearance5
        Me.picInactive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInactive.Image = CType(resources.GetObject("picInactive.Image"), Object)
        Me.picInactive.Location = New System.Drawing.Point(378, 10)
        Me.picInactive.Name = "picInactive"
        Me.picInactive.Size = New System.Drawing.Size(23, 23)
        Me.picInactive.TabIndex = 372
        '
        'lblInactive
        '
        Me.lblInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance7.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance7.TextHAlignAsString = "Left"
        Me.lblInactive.Appearance = Appearance7
        Me.lblInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInactive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInactive.Location = New System.Drawing.Point(402, 10)
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Size = New System.Drawing.Size(87, 32)
        Me.lblInactive.TabIndex = 371
        Me.lblInactive.Text = "Inactive"
        Me.lblInactive.Visible = False
        '
        'picActive
        '
        Me.picActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance38.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.picActive.Appearance = Appearance38
        Me.picActive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picActive.Image = CType(resources.GetObject("picActive.Image"), Object)
        Me.picActive.Location = New System.Drawing.Point(378, 10)
        Me.picActive.Name = "picActive"
        Me.picActive.Size = New System.Drawing.Size(23, 23)
        Me.picActive.TabIndex = 374
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance9.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance9.TextHAlignAsString = "Left"
        Me.lblActive.Appearance = Appearance9
        Me.lblActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblActive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActive.Location = New System.Drawing.Point(402, 10)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(87, 32)
        Me.lblActive.TabIndex = 373
        Me.lblActive.Text = "Active"
        Me.lblActive.Visible = False
        '
        'cmbVendingLocations
        '
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendingLocations.Appearance = Appearance31
        Me.cmbVendingLocations.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendingLocations.ButtonAppearance = Appearance10
        Me.cmbVendingLocations.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendingLocations.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendingLocations.Location = New System.Drawing.Point(149, 198)
        Me.cmbVendingLocations.Name = "cmbVendingLocations"
        Me.cmbVendingLocations.Size = New System.Drawing.Size(328, 22)
        Me.cmbVendingLocations.TabIndex = 375
        Me.cmbVendingLocations.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblLocations
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance32.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance32.ForeColor = System.Drawing.Color.DimGray
        Me.lblLocations.Appearance = Appearance32
        Me.lblLocations.BackColorInternal = System.Drawing.Color.White
        Me.lblLocations.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocations.Location = New System.Drawing.Point(12, 201)
        Me.lblLocations.Name = "lblLocations"
        Me.lblLocations.Size = New System.Drawing.Size(80, 21)
        Me.lblLocations.TabIndex = 376
        Me.lblLocations.Text = "Locations:"
        '
        'cmbWebVendingMachines
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbWebVendingMachines.Appearance = Appearance33
        Me.cmbWebVendingMachines.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance34.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbWebVendingMachines.ButtonAppearance = Appearance34
        Me.cmbWebVendingMachines.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbWebVendingMachines.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWebVendingMachines.Location = New System.Drawing.Point(149, 85)
        Me.cmbWebVendingMachines.Name = "cmbWebVendingMachines"
        Me.cmbWebVendingMachines.Size = New System.Drawing.Size(328, 22)
        Me.cmbWebVendingMachines.TabIndex = 377
        Me.cmbWebVendingMachines.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmVendingMachineEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 334)
        Me.Controls.Add(Me.cmbWebVendingMachines)
        Me.Controls.Add(Me.cmbVendingLocations)
        Me.Controls.Add(Me.lblLocations)
        Me.Controls.Add(Me.picActive)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.picInactive)
        Me.Controls.Add(Me.lblInactive)
        Me.Controls.Add(Me.cmbPricelist)
        Me.Controls.Add(Me.cmbInventory)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmVendingMachineEdit"
        Me.Text = "Vending Machine Edit"
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPricelist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendingLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWebVendingMachines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbInventory As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbPricelist As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents picInactive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblInactive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picActive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblActive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbVendingLocations As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblLocations As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbWebVendingMachines As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
