Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminOptions))
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        lblFixInmateStatusTransactions.TabIndex = 355
        lblFixInmateStatusTransactions.Text = "Fix Status Transactions"
        lblFixInmateStatusTransactions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        lblCustomResidentImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance94.TextHAlignAsString = "Center"
        Appearance94.TextVAlignAsString = "Middle"
        lblCustomResidentImport.Appearance = Appearance94
        lblCustomResidentImport.BackColorInternal = System.Drawing.Color.Transparent
        lblCustomResidentImport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        lblCustomResidentImport.HotTrackAppearance = Appearance95
        lblCustomResidentImport.Location = New System.Drawing.Point(632, 349)
        lblCustomResidentImport.Name = "lblCustomResidentImport"
        lblCustomResidentImport.Size = New System.Drawing.Size(136, 16)
        lblCustomResidentImport.TabIndex = 315
        lblCustomResidentImport.Text = "Custom Residents"
        lblCustomResidentImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Appearance96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel84.Appearance = Appearance96
        UltraLabel84.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel84.Location = New System.Drawing.Point(280, 248)
        UltraLabel84.Name = "UltraLabel84"
        UltraLabel84.Size = New System.Drawing.Size(344, 24)
        UltraLabel84.TabIndex = 314
        UltraLabel84.Text = "Save Cash Drawer after import."
        Appearance97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel87.Appearance = Appearance97
        UltraLabel87.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel87.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel87.Location = New System.Drawing.Point(280, 176)
        UltraLabel87.Name = "UltraLabel87"
        UltraLabel87.Size = New System.Drawing.Size(344, 24)
        UltraLabel87.TabIndex = 311
        UltraLabel87.Text = "Save Cash Drawer after import."
        Appearance98.ForeColor = System.Drawing.Color.Red
        Appearance98.TextHAlignAsString = "Center"
        UltraLabel86.Appearance = Appearance98
        UltraLabel86.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel86.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel86.Location = New System.Drawing.Point(72, 40)
        UltraLabel86.Name = "UltraLabel86"
        UltraLabel86.Size = New System.Drawing.Size(656, 56)
        UltraLabel86.TabIndex = 310
        UltraLabel86.Text = resources.GetString("UltraLabel86.Text")
        Appearance99.BackColor = System.Drawing.Color.White
        Appearance99.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance99.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance99.Image = CType(resources.GetObject("Appearance94.Image"), Object)
        Appearance99.ImageAlpha = Infragistics.Win.Alpha.Opaque
        cmdImportChecks.Appearance = Appearance99
        cmdImportChecks.BackColorInternal = System.Drawing.Color.WhiteSmoke
        cmdImportChecks.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        cmdImportChecks.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdImportChecks.Location = New System.Drawing.Point(640, 216)
        cmdImportChecks.Name = "cmdImportChecks"
        cmdImportChecks.Size = New System.Drawing.Size(80, 32)
        cmdImportChecks.TabIndex = 309
        cmdImportChecks.Text = "Import"
        cmdImportChecks.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel85.Appearance = Appearance100
        UltraLabel85.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel85.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel85.Location = New System.Drawing.Point(104, 224)
        UltraLabel85.Name = "UltraLabel85"
        UltraLabel85.Size = New System.Drawing.Size(168, 41)
        UltraLabel85.TabIndex = 308
        UltraLabel85.Text = "Outstanding Checks File:"
        Appearance101.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance101.Image = CType(resources.GetObject("Appearance96.Image"), Object)
        cmdChecksImportFileChoose.Appearance = Appearance101
        cmdChecksImportFileChoose.BackColorInternal = System.Drawing.Color.GhostWhite
        cmdChecksImportFileChoose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        cmdChecksImportFileChoose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdChecksImportFileChoose.Location = New System.Drawing.Point(608, 224)
        cmdChecksImportFileChoose.Name = "cmdChecksImportFileChoose"
        cmdChecksImportFileChoose.ShowFocusRect = False
        cmdChecksImportFileChoose.ShowOutline = False
        cmdChecksImportFileChoose.Size = New System.Drawing.Size(19, 22)
        cmdChecksImportFileChoose.TabIndex = 307
        cmdChecksImportFileChoose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance102.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        txtImportChecksFile.Appearance = Appearance102
        txtImportChecksFile.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        txtImportChecksFile.Location = New System.Drawing.Point(280, 224)
        txtImportChecksFile.Name = "txtImportChecksFile"
        txtImportChecksFile.Size = New System.Drawing.Size(328, 22)
        txtImportChecksFile.TabIndex = 298
        txtImportChecksFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance103.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        cmbImportDebtFund.Appearance = Appearance103
        cmbImportDebtFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance104.BackColor = System.Drawing.Color.White
        Appearance104.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance104.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance104.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        cmbImportDebtFund.ButtonAppearance = Appearance104
        cmbImportDebtFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        cmbImportDebtFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbImportDebtFund.Location = New System.Drawing.Point(280, 304)
        cmbImportDebtFund.Name = "cmbImportDebtFund"
        cmbImportDebtFund.Size = New System.Drawing.Size(240, 22)
        cmbImportDebtFund.TabIndex = 300
        cmbImportDebtFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel82.Appearance = Appearance105
        UltraLabel82.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel82.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel82.Location = New System.Drawing.Point(104, 304)
        UltraLabel82.Name = "UltraLabel82"
        UltraLabel82.Size = New System.Drawing.Size(144, 24)
        UltraLabel82.TabIndex = 305
        UltraLabel82.Text = "Debt Fund:"
        Appearance106.BackColor = System.Drawing.Color.White
        Appearance106.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance106.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance106.Image = CType(resources.GetObject("Appearance101.Image"), Object)
        Appearance106.ImageAlpha = Infragistics.Win.Alpha.Opaque
        cmdImportDebt.Appearance = Appearance106
        cmdImportDebt.BackColorInternal = System.Drawing.Color.WhiteSmoke
        cmdImportDebt.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        cmdImportDebt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdImportDebt.Location = New System.Drawing.Point(640, 328)
        cmdImportDebt.Name = "cmdImportDebt"
        cmdImportDebt.Size = New System.Drawing.Size(80, 32)
        cmdImportDebt.TabIndex = 304
        cmdImportDebt.Text = "Import"
        cmdImportDebt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel81.Appearance = Appearance107
        UltraLabel81.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel81.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel81.Location = New System.Drawing.Point(104, 336)
        UltraLabel81.Name = "UltraLabel81"
        UltraLabel81.Size = New System.Drawing.Size(112, 24)
        UltraLabel81.TabIndex = 303
        UltraLabel81.Text = "Debt File:"
        Appearance108.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance108.Image = CType(resources.GetObject("Appearance103.Image"), Object)
        cmdImportDebtFileSelect.Appearance = Appearance108
        cmdImportDebtFileSelect.BackColorInternal = System.Drawing.Color.GhostWhite
        cmdImportDebtFileSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        cmdImportDebtFileSelect.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdImportDebtFileSelect.Location = New System.Drawing.Point(608, 336)
        cmdImportDebtFileSelect.Name = "cmdImportDebtFileSelect"
        cmdImportDebtFileSelect.ShowFocusRect = False
        cmdImportDebtFileSelect.ShowOutline = False
        cmdImportDebtFileSelect.Size = New System.Drawing.Size(19, 22)
        cmdImportDebtFileSelect.TabIndex = 301
        cmdImportDebtFileSelect.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance109.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        txtImportDebtFile.Appearance = Appearance109
        txtImportDebtFile.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        txtImportDebtFile.Location = New System.Drawing.Point(280, 336)
        txtImportDebtFile.Name = "txtImportDebtFile"
        txtImportDebtFile.Size = New System.Drawing.Size(328, 22)
        txtImportDebtFile.TabIndex = 302
        txtImportDebtFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance110.BackColor = System.Drawing.Color.White
        Appearance110.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance110.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance110.Image = CType(resources.GetObject("Appearance105.Image"), Object)
        Appearance110.ImageAlpha = Infragistics.Win.Alpha.Opaque
        cmdImportResidents.Appearance = Appearance110
        cmdImportResidents.BackColorInternal = System.Drawing.Color.WhiteSmoke
        cmdImportResidents.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        cmdImportResidents.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdImportResidents.Location = New System.Drawing.Point(640, 144)
        cmdImportResidents.Name = "cmdImportResidents"
        cmdImportResidents.Size = New System.Drawing.Size(80, 32)
        cmdImportResidents.TabIndex = 299
        cmdImportResidents.Text = "Import"
        cmdImportResidents.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance111.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        cmbConversionFormat.Appearance = Appearance111
        cmbConversionFormat.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance112.BackColor = System.Drawing.Color.White
        Appearance112.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance112.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        cmbConversionFormat.ButtonAppearance = Appearance112
        cmbConversionFormat.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        cmbConversionFormat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbConversionFormat.Location = New System.Drawing.Point(280, 104)
        cmbConversionFormat.Name = "cmbConversionFormat"
        cmbConversionFormat.Size = New System.Drawing.Size(232, 22)
        cmbConversionFormat.TabIndex = 295
        cmbConversionFormat.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance113.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel79.Appearance = Appearance113
        UltraLabel79.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel79.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel79.Location = New System.Drawing.Point(104, 104)
        UltraLabel79.Name = "UltraLabel79"
        UltraLabel79.Size = New System.Drawing.Size(152, 24)
        UltraLabel79.TabIndex = 296
        UltraLabel79.Text = "Conversion Format:"
        Appearance114.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel80.Appearance = Appearance114
        UltraLabel80.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel80.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel80.Location = New System.Drawing.Point(104, 152)
        UltraLabel80.Name = "UltraLabel80"
        UltraLabel80.Size = New System.Drawing.Size(152, 24)
        UltraLabel80.TabIndex = 294
        UltraLabel80.Text = "Resident File:"
        Appearance115.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance115.Image = CType(resources.GetObject("Appearance110.Image"), Object)
        cmdResidentImportFileChoose.Appearance = Appearance115
        cmdResidentImportFileChoose.BackColorInternal = System.Drawing.Color.GhostWhite
        cmdResidentImportFileChoose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        cmdResidentImportFileChoose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdResidentImportFileChoose.Location = New System.Drawing.Point(608, 152)
        cmdResidentImportFileChoose.Name = "cmdResidentImportFileChoose"
        cmdResidentImportFileChoose.ShowFocusRect = False
        cmdResidentImportFileChoose.ShowOutline = False
        cmdResidentImportFileChoose.Size = New System.Drawing.Size(19, 22)
        cmdResidentImportFileChoose.TabIndex = 293
        cmdResidentImportFileChoose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance116.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        txtResidentImportFile.Appearance = Appearance116
        txtResidentImportFile.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        txtResidentImportFile.Location = New System.Drawing.Point(280, 152)
        txtResidentImportFile.Name = "txtResidentImportFile"
        txtResidentImportFile.Size = New System.Drawing.Size(328, 22)
        txtResidentImportFile.TabIndex = 297
        txtResidentImportFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel83.Appearance = Appearance117
        UltraLabel83.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel83.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        UltraLabel83.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel83.Location = New System.Drawing.Point(72, 288)
        UltraLabel83.Name = "UltraLabel83"
        UltraLabel83.Size = New System.Drawing.Size(656, 88)
        UltraLabel83.TabIndex = 306
        Appearance118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel88.Appearance = Appearance118
        UltraLabel88.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel88.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        UltraLabel88.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel88.Location = New System.Drawing.Point(72, 208)
        UltraLabel88.Name = "UltraLabel88"
        UltraLabel88.Size = New System.Drawing.Size(656, 80)
        UltraLabel88.TabIndex = 312
        Appearance119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel89.Appearance = Appearance119
        UltraLabel89.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel89.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        UltraLabel89.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel89.Location = New System.Drawing.Point(72, 136)
        UltraLabel89.Name = "UltraLabel89"
        UltraLabel89.Size = New System.Drawing.Size(656, 72)
        UltraLabel89.TabIndex = 313
        UltraTabPageControl2.Controls.Add(Me.chkAutoBillOnBookin)
        UltraTabPageControl2.Controls.Add(Me.UltraLabel148)
        UltraTabPageControl2.Controls.Add(Me.pnlJailTrackerBonding)
        UltraTabPageControl2.Controls.Add(Me.pnlJailTracker)
        UltraTabPageControl2.Controls.Add(Me.pnlJailTrackerV2)
        UltraTabPageControl2.Controls.Add(Me.chkEnableClosingWithBalance)
        UltraTabPageControl2.Controls.Add(Me.chkEnableClosing)
        UltraTabPageControl2.Controls.Add(Me.txtImportFolder)
        UltraTabPageControl2.Controls.Add(Me.clbInterfaces)
        UltraTabPageControl2.Controls.Add(Me.UltraLabel147)
        UltraTabPageControl2.Controls.Add(Me.lblClearBookingID)
        UltraTabPageControl2.Controls.Add(Me.chkProcessLANDAVELInService)
        UltraTabPageControl2.Controls.Add(Me.UltraLabel149)
        UltraTabPageControl2.Controls.Add(Me.cmdImportFolder)
        UltraTabPageControl2.Controls.Add(Me.UltraLabel110)
        UltraTabPageControl2.Controls.Add(Me.pnlEIS)
        UltraTabPageControl2.Controls.Add(Me.pnlBlank)
        UltraTabPageControl2.Controls.Add(Me.pnlWVIMIS)
        UltraTabPageControl2.Controls.Add(Me.pnlEagleOptions)
        UltraTabPageControl2.Controls.Add(Me.pnlQuanerenOptions)
        UltraTabPageControl2.Controls.Add(Me.pnlOdysseyInterface)
        UltraTabPageControl2.Controls.Add(Me.pnlWeltarex)
        UltraTabPageControl2.Controls.Add(Me.pnlILEADS)
        UltraTabPageControl2.Controls.Add(Me.pnlOSSIWithBilling)
        UltraTabPageControl2.Controls.Add(Me.pnlWITSOptions)
        UltraTabPageControl2.Controls.Add(Me.pnlJailManagement2k)
        UltraTabPageControl2.Controls.Add(Me.pnlEmergitech)
        UltraTabPageControl2.Controls.Add(Me.pnlVisionAirOptions)
        UltraTabPageControl2.Controls.Add(Me.pnlSmartOptions)
        UltraTabPageControl2.Controls.Add(Me.pnlOSSIDirect)
        UltraTabPageControl2.Controls.Add(Me.pnlBratevioDirect)
        UltraTabPageControl2.Controls.Add(Me.pnlSouthernSoftware)
        UltraTabPageControl2.Controls.Add(Me.pnlSmartCop)
        UltraTabPageControl2.Controls.Add(Me.pnlZuercherWS)
        UltraTabPageControl2.Controls.Add(Me.pnlICONJMS)
        UltraTabPageControl2.Controls.Add(Me.pnlPoliceCentral2)
        UltraTabPageControl2.Controls.Add(Me.pnlDSIEvolutionDirect)
        UltraTabPageControl2.Controls.Add(Me.pnlTiburon2)
        UltraTabPageControl2.Controls.Add(Me.pnlSunGardOSSIOptions)
        UltraTabPageControl2.Controls.Add(Me.pnlVisionairRMS)
        UltraTabPageControl2.Controls.Add(Me.pnlPTS)
        UltraTabPageControl2.Controls.Add(Me.pnlPRITANIXOptions)
        UltraTabPageControl2.Controls.Add(Me.pnlNewWorldMSD)
        UltraTabPageControl2.Controls.Add(Me.pnlSpillmanWS)
        UltraTabPageControl2.Controls.Add(Me.pnlWellaTec)
        UltraTabPageControl2.Controls.Add(Me.pnlBluHorse)
        UltraTabPageControl2.Controls.Add(Me.pnlSouthernSoftwareSync)
        UltraTabPageControl2.Controls.Add(Me.pnlDSIOptions)
        UltraTabPageControl2.Controls.Add(Me.pnlGardeNixGenericLANDAVEL)
        UltraTabPageControl2.Controls.Add(Me.pnlLegacy)
        UltraTabPageControl2.Controls.Add(Me.pnlRALSAVIA)
        UltraTabPageControl2.Controls.Add(Me.pnlWise)
        UltraTabPageControl2.Controls.Add(Me.pnlWings)
        UltraTabPageControl2.Controls.Add(Me.pnlSpillmanWS46)
        UltraTabPageControl2.Controls.Add(Me.pnlDRABEVOBulkOMSJMS)
        UltraTabPageControl2.Controls.Add(Me.pnlEvtarixZuercherInterface)
        UltraTabPageControl2.Controls.Add(Me.pnlBluHorseBonding)
        UltraTabPageControl2.Controls.Add(Me.pnlXJail)
        UltraTabPageControl2.Controls.Add(Me.pnlSolnotra)
        UltraTabPageControl2.Controls.Add(Me.pnlEForceLANDAVEL)
        UltraTabPageControl2.Controls.Add(Me.pnlTac10)
        UltraTabPageControl2.Controls.Add(Me.pnlHDI)
        UltraTabPageControl2.Controls.Add(Me.pnlSpillmanWS62Plus)
        UltraTabPageControl2.Controls.Add(Me.pnlGenericLANDAVEL)
        UltraTabPageControl2.Controls.Add(Me.pnlSelvinixOptions)
        UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabPageControl2.Name = "UltraTabPageControl2"
        UltraTabPageControl2.Size = New System.Drawing.Size(772, 448)
        Appearance120.FontData.BoldAsString = "True"
        Appearance120.FontData.Name = "Arial"
        Appearance120.FontData.SizeInPoints = 10.0!
        Appearance120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        chkAutoBillOnBookin.Appearance = Appearance120
        chkAutoBillOnBookin.BackColor = System.Drawing.Color.Transparent
        chkAutoBillOnBookin.BackColorInternal = System.Drawing.Color.Transparent
        chkAutoBillOnBookin.Location = New System.Drawing.Point(352, 408)
        chkAutoBillOnBookin.Name = "chkAutoBillOnBookin"
        chkAutoBillOnBookin.Size = New System.Drawing.Size(184, 20)
        chkAutoBillOnBookin.TabIndex = 457
        chkAutoBillOnBookin.Text = "Auto-Bill On Bookin"
        Appearance121.ForeColor = System.Drawing.Color.Silver
        Appearance121.TextHAlignAsString = "Center"
        UltraLabel148.Appearance = Appearance121
        UltraLabel148.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel148.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel148.Location = New System.Drawing.Point(400, 128)
        UltraLabel148.Name = "UltraLabel148"
        UltraLabel148.Size = New System.Drawing.Size(304, 280)
        UltraLabel148.TabIndex = 313
        UltraLabel148.Text = "This interface has no special options to configure."
        pnlJailTrackerBonding.Controls.Add(Me.cmdJailTrackerBondImportFolder)
        pnlJailTrackerBonding.Controls.Add(Me.UltraLabel117)
        pnlJailTrackerBonding.Controls.Add(Me.txtJailTrackerBondImportFolder)
        pnlJailTrackerBonding.Controls.Add(Me.cmbJailTrackerDefaultAgency)
        pnlJailTrackerBonding.Controls.Add(Me.UltraLabel118)
        pnlJailTrackerBonding.Location = New System.Drawing.Point(401, 272)
        pnlJailTrackerBonding.Name = "pnlJailTrackerBonding"
        pnlJailTrackerBonding.Size = New System.Drawing.Size(302, 96)
        pnlJailTrackerBonding.TabIndex = 455
        pnlJailTrackerBonding.Visible = False
        Appearance122.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance122.Image = CType(resources.GetObject("Appearance117.Image"), Object)
        cmdJailTrackerBondImportFolder.Appearance = Appearance122
        cmdJailTrackerBondImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        cmdJailTrackerBondImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        cmdJailTrackerBondImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdJailTrackerBondImportFolder.Location = New System.Drawing.Point(280, 64)
        cmdJailTrackerBondImportFolder.Name = "cmdJailTrackerBondImportFolder"
        cmdJailTrackerBondImportFolder.ShowFocusRect = False
        cmdJailTrackerBondImportFolder.ShowOutline = False
        cmdJailTrackerBondImportFolder.Size = New System.Drawing.Size(19, 22)
        cmdJailTrackerBondImportFolder.TabIndex = 444
        cmdJailTrackerBondImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel117.Appearance = Appearance123
        UltraLabel117.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel117.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel117.Location = New System.Drawing.Point(0, 40)
        UltraLabel117.Name = "UltraLabel117"
        UltraLabel117.Size = New System.Drawing.Size(135, 24)
        UltraLabel117.TabIndex = 443
        UltraLabel117.Text = "Bond Import Folder:"
        Appearance124.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        txtJailTrackerBondImportFolder.Appearance = Appearance124
        txtJailTrackerBondImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        txtJailTrackerBondImportFolder.Location = New System.Drawing.Point(24, 64)
        txtJailTrackerBondImportFolder.Name = "txtJailTrackerBondImportFolder"
        txtJailTrackerBondImportFolder.Size = New System.Drawing.Size(256, 22)
        txtJailTrackerBondImportFolder.TabIndex = 442
        txtJailTrackerBondImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance125.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        cmbJailTrackerDefaultAgency.Appearance = Appearance125
        cmbJailTrackerDefaultAgency.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance126.BackColor = System.Drawing.Color.White
        Appearance126.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance126.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance126.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        cmbJailTrackerDefaultAgency.ButtonAppearance = Appearance126
        cmbJailTrackerDefaultAgency.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        cmbJailTrackerDefaultAgency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbJailTrackerDefaultAgency.Location = New System.Drawing.Point(112, 8)
        cmbJailTrackerDefaultAgency.Name = "cmbJailTrackerDefaultAgency"
        cmbJailTrackerDefaultAgency.Size = New System.Drawing.Size(184, 22)
        cmbJailTrackerDefaultAgency.TabIndex = 445
        cmbJailTrackerDefaultAgency.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance127.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraLabel118.Appearance = Appearance127
        UltraLabel118.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel118.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel118.Location = New System.Drawing.Point(0, 8)
        UltraLabel118.Name = "UltraLabel118"
        UltraLabel118.Size = New System.Drawing.Size(112, 24)
        UltraLabel118.TabIndex = 446
        UltraLabel118.Text = "Default Agency:"
        pnlJailTracker.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlJailTracker.Controls.Add(Me.chkJailTrackerUsePhoneOrderID)
        pnlJailTracker.Controls.Add(Me.UltraLabel375)
        pnlJailTracker.Controls.Add(Me.txtJailTrackerLocationCode)
        pnlJailTracker.Controls.Add(Me.chkJailTrackerAutoGeneratePIN)
        pnlJailTracker.Controls.Add(Me.lblJailTrackerFeeComment)
        pnlJailTracker.Controls.Add(Me.txtJailTrackerFeeComment)
        pnlJailTracker.Controls.Add(Me.nmJailTrackerFeeAmount)
        pnlJailTracker.Controls.Add(Me.cmbJailTrackerFeeFund)
        pnlJailTracker.Controls.Add(Me.lblJailTrackerFeeAmount)
        pnlJailTracker.Controls.Add(Me.lblJailTrackerFeeFund)
        pnlJailTracker.Location = New System.Drawing.Point(400, 128)
        pnlJailTracker.Name = "pnlJailTracker"
        pnlJailTracker.Size = New System.Drawing.Size(304, 248)
        pnlJailTracker.TabIndex = 339
        pnlJailTracker.Visible = False
        Appearance128.FontData.BoldAsString = "True"
        Appearance128.FontData.Name = "Arial"
        Appearance128.FontData.SizeInPoints = 10.0!
        Appearance128.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        chkJailTrackerUsePhoneOrderID.Appearance = Appearance128
        chkJailTrackerUsePhoneOrderID.BackColor = System.Drawing.Color.Transparent
        chkJailTrackerUsePhoneOrderID.BackColorInternal = System.Drawing.Color.Transparent
        chkJailTrackerUsePhoneOrderID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        chkJailTrackerUsePhoneOrderID.Location = New System.Drawing.Point(0, 120)
        chkJailTrackerUsePhoneOrderID.Name = "chkJailTrackerUsePhoneOrderID"
        chkJailTrackerUsePhoneOrderID.Size = New System.Drawing.Size(296, 20)
        chkJailTrackerUsePhoneOrderID.TabIndex = 447
        chkJailTrackerUsePhoneOrderID.Text = "Use Phone Order ID"
        Appearance129.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance129.TextHAlignAsString = "Right"
        UltraLabel375.Appearance = Appearance129
        UltraLabel375.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel375.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel375.Location = New System.Drawing.Point(-3, 96)
        UltraLabel375.Name = "UltraLabel375"
        UltraLabel375.Size = New System.Drawing.Size(144, 24)
        UltraLabel375.TabIndex = 441
        UltraLabel375.Text = "Import Only Location:"
        Appearance130.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        txtJailTrackerLocationCode.Appearance = Appearance130
        txtJailTrackerLocationCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        txtJailTrackerLocationCode.Location = New System.Drawing.Point(144, 96)
        txtJailTrackerLocationCode.Name = "txtJailTrackerLocationCode"
        txtJailTrackerLocationCode.Size = New System.Drawing.Size(152, 22)
        txtJailTrackerLocationCode.TabIndex = 440
        txtJailTrackerLocationCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance131.FontData.BoldAsString = "True"
        Appearance131.FontData.Name = "Arial"
        Appearance131.FontData.SizeInPoints = 10.0!
        Appearance131.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        chkJailTrackerAutoGeneratePIN.Appearance = Appearance131
        chkJailTrackerAutoGeneratePIN.BackColor = System.Drawing.Color.Transparent
        chkJailTrackerAutoGeneratePIN.BackColorInternal = System.Drawing.Color.Transparent
        chkJailTrackerAutoGeneratePIN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        chkJailTrackerAutoGeneratePIN.Location = New System.Drawing.Point(0, 72)
        chkJailTrackerAutoGeneratePIN.Name = "chkJailTrackerAutoGeneratePIN"
        chkJailTrackerAutoGeneratePIN.Size = New System.Drawing.Size(296, 20)
        chkJailTrackerAutoGeneratePIN.TabIndex = 439
        chkJailTrackerAutoGeneratePIN.Text = "Autogenerate PIN:"
        Appearance132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance132.TextHAlignAsString = "Right"
        lblJailTrackerFeeComment.Appearance = Appearance132
        lblJailTrackerFeeComment.BackColorInternal = System.Drawing.Color.Transparent
        lblJailTrackerFeeComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblJailTrackerFeeComment.Location = New System.Drawing.Point(-4, 48)
        lblJailTrackerFeeComment.Name = "lblJailTrackerFeeComment"
        lblJailTrackerFeeComment.Size = New System.Drawing.Size(100, 24)
        lblJailTrackerFeeComment.TabIndex = 438
        lblJailTrackerFeeComment.Text = "Fee Comment:"
        Appearance133.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        txtJailTrackerFeeComment.Appearance = Appearance133
        txtJailTrackerFeeComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        txtJailTrackerFeeComment.Location = New System.Drawing.Point(112, 48)
        txtJailTrackerFeeComment.Name = "txtJailTrackerFeeComment"
        txtJailTrackerFeeComment.Size = New System.Drawing.Size(184, 22)
        txtJailTrackerFeeComment.TabIndex = 437
        txtJailTrackerFeeComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance134.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance134.ForeColor = System.Drawing.Color.Black
        Appearance134.TextHAlignAsString = "Right"
        nmJailTrackerFeeAmount.Appearance = Appearance134
        nmJailTrackerFeeAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        nmJailTrackerFeeAmount.CurrencyDisplay = True
        nmJailTrackerFeeAmount.DisplayZero = True
        nmJailTrackerFeeAmount.ForeColor = System.Drawing.Color.Black
        nmJailTrackerFeeAmount.Location = New System.Drawing.Point(112, 24)
        nmJailTrackerFeeAmount.MaxValue = 9999.0R
        nmJailTrackerFeeAmount.MinValue = 1.0R
        nmJailTrackerFeeAmount.Name = "nmJailTrackerFeeAmount"
        nmJailTrackerFeeAmount.Size = New System.Drawing.Size(72, 22)
        nmJailTrackerFeeAmount.TabIndex = 436
        nmJailTrackerFeeAmount.Text = "$10.00"
        nmJailTrackerFeeAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        nmJailTrackerFeeAmount.Value = CType(1000, Long)
        Appearance135.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        cmbJailTrackerFeeFund.Appearance = Appearance135
        cmbJailTrackerFeeFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance136.BackColor = System.Drawing.Color.White
        Appearance136.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance136.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance136.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        cmbJailTrackerFeeFund.ButtonAppearance = Appearance136
        cmbJailTrackerFeeFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        cmbJailTrackerFeeFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbJailTrackerFeeFund.Location = New System.Drawing.Point(112, 0)
        cmbJailTrackerFeeFund.Name = "cmbJailTrackerFeeFund"
        cmbJailTrackerFeeFund.Size = New System.Drawing.Size(184, 22)
        cmbJailTrackerFeeFund.TabIndex = 435
        cmbJailTrackerFeeFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]

    End Sub

End Class
