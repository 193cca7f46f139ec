<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIXVELIOInterfaceConfiguration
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIXVELIOInterfaceConfiguration))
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
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel366 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdIXVELIOBalanceImportFolder = New Infragistics.Win.Misc.UltraButton()
        Me.txtIXVELIOBalanceImportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkIXVELIOBalanceImportEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdIXVELIOResidentImportFolder = New Infragistics.Win.Misc.UltraButton()
        Me.txtIXVELIOResidentImportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkIXVELIOResidentImportEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdIXVELIOPropertyImportFolder = New Infragistics.Win.Misc.UltraButton()
        Me.txtIXVELIOPropertyImportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkIXVELIOPropertyImportEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdIXVELIOOrdersExport = New Infragistics.Win.Misc.UltraButton()
        Me.txtIXVELIOOrdersExportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkIXVELIOOrdersExportEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdIXVELIOCreditsExport = New Infragistics.Win.Misc.UltraButton()
        Me.txtIXVELIOCreditsExportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkIXVELIOCreditsExportEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdIXVELIOGrossSalesExport = New Infragistics.Win.Misc.UltraButton()
        Me.txtIXVELIOGrossSalesExportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkIXVELIOGrossSalesExportEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.tmIXVELIOOrdersExportTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel193 = New Infragistics.Win.Misc.UltraLabel()
        Me.tmIXVELIOCreditsExportTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.tmIXVELIOGrossSalesExportTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkUseSpecialPicklistSorting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWarehouseVerificationCredit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFacilityCreditImport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBinLocationsInvCountSheetExt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbDefaultCreditReason = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkDisableCommissionInGetTotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkKSDOCJUVOrdersExportEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.tmKSDOCJUVOrdersExportTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdKSDOCJUVOrdersExport = New Infragistics.Win.Misc.UltraButton()
        Me.txtKSDOCJUVOrdersExportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.tmKSDOCJUVCreditsExportTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdKSDOCJUVCreditsExport = New Infragistics.Win.Misc.UltraButton()
        Me.txtKSDOCJUVCreditsExportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkKSDOCJUVCreditsExportEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.tmKSDOCJUVGrossSalesExportTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdKSDOCJUVGrossSalesExport = New Infragistics.Win.Misc.UltraButton()
        Me.txtKSDOCJUVGrossSalesExportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkKSDOCJUVGrossSalesExportEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtIXVELIOExportFacilities = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtKSDOCJUVExportFacilities = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.txtIXVELIOBalanceImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIXVELIOBalanceImportEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIXVELIOResidentImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIXVELIOResidentImportEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIXVELIOPropertyImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIXVELIOPropertyImportEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIXVELIOOrdersExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIXVELIOOrdersExportEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIXVELIOCreditsExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIXVELIOCreditsExportEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIXVELIOGrossSalesExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIXVELIOGrossSalesExportEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseSpecialPicklistSorting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWarehouseVerificationCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFacilityCreditImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBinLocationsInvCountSheetExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDefaultCreditReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisableCommissionInGetTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKSDOCJUVOrdersExportEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKSDOCJUVOrdersExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKSDOCJUVCreditsExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKSDOCJUVCreditsExportEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKSDOCJUVGrossSalesExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKSDOCJUVGrossSalesExportEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIXVELIOExportFacilities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKSDOCJUVExportFacilities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel366
        '
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel366.Appearance = Appearance1
        Me.UltraLabel366.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel366.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel366.Location = New System.Drawing.Point(24, 40)
        Me.UltraLabel366.Name = "UltraLabel366"
        Me.UltraLabel366.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel366.TabIndex = 461
        Me.UltraLabel366.Text = "Folder:"
        '
        'cmdIXVELIOBalanceImportFolder
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Me.cmdIXVELIOBalanceImportFolder.Appearance = Appearance2
        Me.cmdIXVELIOBalanceImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdIXVELIOBalanceImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdIXVELIOBalanceImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIXVELIOBalanceImportFolder.Location = New System.Drawing.Point(272, 40)
        Me.cmdIXVELIOBalanceImportFolder.Name = "cmdIXVELIOBalanceImportFolder"
        Me.cmdIXVELIOBalanceImportFolder.ShowFocusRect = False
        Me.cmdIXVELIOBalanceImportFolder.ShowOutline = False
        Me.cmdIXVELIOBalanceImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdIXVELIOBalanceImportFolder.TabIndex = 460
        Me.cmdIXVELIOBalanceImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtIXVELIOBalanceImportFolder
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtIXVELIOBalanceImportFolder.Appearance = Appearance3
        Me.txtIXVELIOBalanceImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIXVELIOBalanceImportFolder.Location = New System.Drawing.Point(80, 40)
        Me.txtIXVELIOBalanceImportFolder.Name = "txtIXVELIOBalanceImportFolder"
        Me.txtIXVELIOBalanceImportFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtIXVELIOBalanceImportFolder.TabIndex = 459
        Me.txtIXVELIOBalanceImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkIXVELIOBalanceImportEnabled
        '
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 10.0!
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkIXVELIOBalanceImportEnabled.Appearance = Appearance4
        Me.chkIXVELIOBalanceImportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkIXVELIOBalanceImportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIXVELIOBalanceImportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIXVELIOBalanceImportEnabled.Location = New System.Drawing.Point(16, 16)
        Me.chkIXVELIOBalanceImportEnabled.Name = "chkIXVELIOBalanceImportEnabled"
        Me.chkIXVELIOBalanceImportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkIXVELIOBalanceImportEnabled.TabIndex = 458
        Me.chkIXVELIOBalanceImportEnabled.Text = "IXVELIO Balance Import:"
        '
        'UltraLabel1
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(592, 545)
        Me.UltraLabel1.TabIndex = 462
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.Resources.delete24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance6
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(312, 488)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 464
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance7.Image = My.Resources.Resources.check24
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance7
        Me.cmdSave.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(192, 488)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 463
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel2.Appearance = Appearance8
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(312, 40)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel2.TabIndex = 468
        Me.UltraLabel2.Text = "Folder:"
        '
        'cmdIXVELIOResidentImportFolder
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Me.cmdIXVELIOResidentImportFolder.Appearance = Appearance9
        Me.cmdIXVELIOResidentImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdIXVELIOResidentImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdIXVELIOResidentImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIXVELIOResidentImportFolder.Location = New System.Drawing.Point(560, 40)
        Me.cmdIXVELIOResidentImportFolder.Name = "cmdIXVELIOResidentImportFolder"
        Me.cmdIXVELIOResidentImportFolder.ShowFocusRect = False
        Me.cmdIXVELIOResidentImportFolder.ShowOutline = False
        Me.cmdIXVELIOResidentImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdIXVELIOResidentImportFolder.TabIndex = 467
        Me.cmdIXVELIOResidentImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtIXVELIOResidentImportFolder
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtIXVELIOResidentImportFolder.Appearance = Appearance10
        Me.txtIXVELIOResidentImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIXVELIOResidentImportFolder.Location = New System.Drawing.Point(368, 40)
        Me.txtIXVELIOResidentImportFolder.Name = "txtIXVELIOResidentImportFolder"
        Me.txtIXVELIOResidentImportFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtIXVELIOResidentImportFolder.TabIndex = 466
        Me.txtIXVELIOResidentImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkIXVELIOResidentImportEnabled
        '
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 10.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkIXVELIOResidentImportEnabled.Appearance = Appearance11
        Me.chkIXVELIOResidentImportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkIXVELIOResidentImportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIXVELIOResidentImportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIXVELIOResidentImportEnabled.Location = New System.Drawing.Point(304, 16)
        Me.chkIXVELIOResidentImportEnabled.Name = "chkIXVELIOResidentImportEnabled"
        Me.chkIXVELIOResidentImportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkIXVELIOResidentImportEnabled.TabIndex = 465
        Me.chkIXVELIOResidentImportEnabled.Text = "IXVELIO Resident Import:"
        '
        'UltraLabel3
        '
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel3.Appearance = Appearance12
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 96)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel3.TabIndex = 472
        Me.UltraLabel3.Text = "Folder:"
        '
        'cmdIXVELIOPropertyImportFolder
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Me.cmdIXVELIOPropertyImportFolder.Appearance = Appearance13
        Me.cmdIXVELIOPropertyImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdIXVELIOPropertyImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdIXVELIOPropertyImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIXVELIOPropertyImportFolder.Location = New System.Drawing.Point(272, 96)
        Me.cmdIXVELIOPropertyImportFolder.Name = "cmdIXVELIOPropertyImportFolder"
        Me.cmdIXVELIOPropertyImportFolder.ShowFocusRect = False
        Me.cmdIXVELIOPropertyImportFolder.ShowOutline = False
        Me.cmdIXVELIOPropertyImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdIXVELIOPropertyImportFolder.TabIndex = 471
        Me.cmdIXVELIOPropertyImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtIXVELIOPropertyImportFolder
        '
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtIXVELIOPropertyImportFolder.Appearance = Appearance14
        Me.txtIXVELIOPropertyImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIXVELIOPropertyImportFolder.Location = New System.Drawing.Point(80, 96)
        Me.txtIXVELIOPropertyImportFolder.Name = "txtIXVELIOPropertyImportFolder"
        Me.txtIXVELIOPropertyImportFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtIXVELIOPropertyImportFolder.TabIndex = 470
        Me.txtIXVELIOPropertyImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkIXVELIOPropertyImportEnabled
        '
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 10.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkIXVELIOPropertyImportEnabled.Appearance = Appearance15
        Me.chkIXVELIOPropertyImportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkIXVELIOPropertyImportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIXVELIOPropertyImportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIXVELIOPropertyImportEnabled.Location = New System.Drawing.Point(16, 72)
        Me.chkIXVELIOPropertyImportEnabled.Name = "chkIXVELIOPropertyImportEnabled"
        Me.chkIXVELIOPropertyImportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkIXVELIOPropertyImportEnabled.TabIndex = 469
        Me.chkIXVELIOPropertyImportEnabled.Text = "IXVELIO Property Import:"
        '
        'UltraLabel4
        '
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel4.Appearance = Appearance16
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(24, 208)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel4.TabIndex = 476
        Me.UltraLabel4.Text = "Folder:"
        '
        'cmdIXVELIOOrdersExport
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Me.cmdIXVELIOOrdersExport.Appearance = Appearance17
        Me.cmdIXVELIOOrdersExport.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdIXVELIOOrdersExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdIXVELIOOrdersExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIXVELIOOrdersExport.Location = New System.Drawing.Point(272, 208)
        Me.cmdIXVELIOOrdersExport.Name = "cmdIXVELIOOrdersExport"
        Me.cmdIXVELIOOrdersExport.ShowFocusRect = False
        Me.cmdIXVELIOOrdersExport.ShowOutline = False
        Me.cmdIXVELIOOrdersExport.Size = New System.Drawing.Size(19, 22)
        Me.cmdIXVELIOOrdersExport.TabIndex = 475
        Me.cmdIXVELIOOrdersExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtIXVELIOOrdersExportFolder
        '
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtIXVELIOOrdersExportFolder.Appearance = Appearance18
        Me.txtIXVELIOOrdersExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIXVELIOOrdersExportFolder.Location = New System.Drawing.Point(80, 208)
        Me.txtIXVELIOOrdersExportFolder.Name = "txtIXVELIOOrdersExportFolder"
        Me.txtIXVELIOOrdersExportFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtIXVELIOOrdersExportFolder.TabIndex = 474
        Me.txtIXVELIOOrdersExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkIXVELIOOrdersExportEnabled
        '
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 10.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkIXVELIOOrdersExportEnabled.Appearance = Appearance19
        Me.chkIXVELIOOrdersExportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkIXVELIOOrdersExportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIXVELIOOrdersExportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIXVELIOOrdersExportEnabled.Location = New System.Drawing.Point(16, 184)
        Me.chkIXVELIOOrdersExportEnabled.Name = "chkIXVELIOOrdersExportEnabled"
        Me.chkIXVELIOOrdersExportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkIXVELIOOrdersExportEnabled.TabIndex = 473
        Me.chkIXVELIOOrdersExportEnabled.Text = "IXVELIO Order Export Enabled:"
        '
        'UltraLabel5
        '
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel5.Appearance = Appearance20
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(24, 280)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel5.TabIndex = 480
        Me.UltraLabel5.Text = "Folder:"
        '
        'cmdIXVELIOCreditsExport
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Me.cmdIXVELIOCreditsExport.Appearance = Appearance21
        Me.cmdIXVELIOCreditsExport.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdIXVELIOCreditsExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdIXVELIOCreditsExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIXVELIOCreditsExport.Location = New System.Drawing.Point(272, 280)
        Me.cmdIXVELIOCreditsExport.Name = "cmdIXVELIOCreditsExport"
        Me.cmdIXVELIOCreditsExport.ShowFocusRect = False
        Me.cmdIXVELIOCreditsExport.ShowOutline = False
        Me.cmdIXVELIOCreditsExport.Size = New System.Drawing.Size(19, 22)
        Me.cmdIXVELIOCreditsExport.TabIndex = 479
        Me.cmdIXVELIOCreditsExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtIXVELIOCreditsExportFolder
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtIXVELIOCreditsExportFolder.Appearance = Appearance22
        Me.txtIXVELIOCreditsExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIXVELIOCreditsExportFolder.Location = New System.Drawing.Point(80, 280)
        Me.txtIXVELIOCreditsExportFolder.Name = "txtIXVELIOCreditsExportFolder"
        Me.txtIXVELIOCreditsExportFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtIXVELIOCreditsExportFolder.TabIndex = 478
        Me.txtIXVELIOCreditsExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkIXVELIOCreditsExportEnabled
        '
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 10.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkIXVELIOCreditsExportEnabled.Appearance = Appearance23
        Me.chkIXVELIOCreditsExportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkIXVELIOCreditsExportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIXVELIOCreditsExportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIXVELIOCreditsExportEnabled.Location = New System.Drawing.Point(16, 256)
        Me.chkIXVELIOCreditsExportEnabled.Name = "chkIXVELIOCreditsExportEnabled"
        Me.chkIXVELIOCreditsExportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkIXVELIOCreditsExportEnabled.TabIndex = 477
        Me.chkIXVELIOCreditsExportEnabled.Text = "IXVELIO Credits Export Enabled:"
        '
        'UltraLabel6
        '
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel6.Appearance = Appearance24
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(24, 352)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel6.TabIndex = 484
        Me.UltraLabel6.Text = "Folder:"
        '
        'cmdIXVELIOGrossSalesExport
        '
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Me.cmdIXVELIOGrossSalesExport.Appearance = Appearance25
        Me.cmdIXVELIOGrossSalesExport.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdIXVELIOGrossSalesExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdIXVELIOGrossSalesExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIXVELIOGrossSalesExport.Location = New System.Drawing.Point(272, 352)
        Me.cmdIXVELIOGrossSalesExport.Name = "cmdIXVELIOGrossSalesExport"
        Me.cmdIXVELIOGrossSalesExport.ShowFocusRect = False
        Me.cmdIXVELIOGrossSalesExport.ShowOutline = False
        Me.cmdIXVELIOGrossSalesExport.Size = New System.Drawing.Size(19, 22)
        Me.cmdIXVELIOGrossSalesExport.TabIndex = 483
        Me.cmdIXVELIOGrossSalesExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtIXVELIOGrossSalesExportFolder
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtIXVELIOGrossSalesExportFolder.Appearance = Appearance26
        Me.txtIXVELIOGrossSalesExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIXVELIOGrossSalesExportFolder.Location = New System.Drawing.Point(80, 352)
        Me.txtIXVELIOGrossSalesExportFolder.Name = "txtIXVELIOGrossSalesExportFolder"
        Me.txtIXVELIOGrossSalesExportFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtIXVELIOGrossSalesExportFolder.TabIndex = 482
        Me.txtIXVELIOGrossSalesExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkIXVELIOGrossSalesExportEnabled
        '
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 10.0!
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkIXVELIOGrossSalesExportEnabled.Appearance = Appearance27
        Me.chkIXVELIOGrossSalesExportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkIXVELIOGrossSalesExportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIXVELIOGrossSalesExportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIXVELIOGrossSalesExportEnabled.Location = New System.Drawing.Point(16, 328)
        Me.chkIXVELIOGrossSalesExportEnabled.Name = "chkIXVELIOGrossSalesExportEnabled"
        Me.chkIXVELIOGrossSalesExportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkIXVELIOGrossSalesExportEnabled.TabIndex = 481
        Me.chkIXVELIOGrossSalesExportEnabled.Text = "IXVELIO Gross Sales Export Enabled:"
        '
        'tmIXVELIOOrdersExportTime
        '
        Me.tmIXVELIOOrdersExportTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmIXVELIOOrdersExportTime.InputMask = "{LOC}hh:mm tt"
        Me.tmIXVELIOOrdersExportTime.Location = New System.Drawing.Point(152, 232)
        Me.tmIXVELIOOrdersExportTime.Name = "tmIXVELIOOrdersExportTime"
        Me.tmIXVELIOOrdersExportTime.NonAutoSizeHeight = 20
        Me.tmIXVELIOOrdersExportTime.Size = New System.Drawing.Size(80, 20)
        Me.tmIXVELIOOrdersExportTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmIXVELIOOrdersExportTime.TabIndex = 485
        Me.tmIXVELIOOrdersExportTime.Text = "12:00 AM"
        '
        'UltraLabel193
        '
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel193.Appearance = Appearance28
        Me.UltraLabel193.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel193.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel193.Location = New System.Drawing.Point(24, 232)
        Me.UltraLabel193.Name = "UltraLabel193"
        Me.UltraLabel193.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel193.TabIndex = 486
        Me.UltraLabel193.Text = "Export Time:"
        '
        'tmIXVELIOCreditsExportTime
        '
        Me.tmIXVELIOCreditsExportTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmIXVELIOCreditsExportTime.InputMask = "{LOC}hh:mm tt"
        Me.tmIXVELIOCreditsExportTime.Location = New System.Drawing.Point(152, 304)
        Me.tmIXVELIOCreditsExportTime.Name = "tmIXVELIOCreditsExportTime"
        Me.tmIXVELIOCreditsExportTime.NonAutoSizeHeight = 20
        Me.tmIXVELIOCreditsExportTime.Size = New System.Drawing.Size(80, 20)
        Me.tmIXVELIOCreditsExportTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmIXVELIOCreditsExportTime.TabIndex = 487
        Me.tmIXVELIOCreditsExportTime.Text = "12:00 AM"
        '
        'UltraLabel7
        '
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel7.Appearance = Appearance29
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(24, 304)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel7.TabIndex = 488
        Me.UltraLabel7.Text = "Export Time:"
        '
        'tmIXVELIOGrossSalesExportTime
        '
        Me.tmIXVELIOGrossSalesExportTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmIXVELIOGrossSalesExportTime.InputMask = "{LOC}hh:mm tt"
        Me.tmIXVELIOGrossSalesExportTime.Location = New System.Drawing.Point(152, 376)
        Me.tmIXVELIOGrossSalesExportTime.Name = "tmIXVELIOGrossSalesExportTime"
        Me.tmIXVELIOGrossSalesExportTime.NonAutoSizeHeight = 20
        Me.tmIXVELIOGrossSalesExportTime.Size = New System.Drawing.Size(80, 20)
        Me.tmIXVELIOGrossSalesExportTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmIXVELIOGrossSalesExportTime.TabIndex = 489
        Me.tmIXVELIOGrossSalesExportTime.Text = "12:00 AM"
        '
        'UltraLabel8
        '
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel8.Appearance = Appearance30
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(24, 376)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel8.TabIndex = 490
        Me.UltraLabel8.Text = "Export Time:"
        '
        'chkUseSpecialPicklistSorting
        '
        Appearance31.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 10.0!
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkUseSpecialPicklistSorting.Appearance = Appearance31
        Me.chkUseSpecialPicklistSorting.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkUseSpecialPicklistSorting.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseSpecialPicklistSorting.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseSpecialPicklistSorting.Location = New System.Drawing.Point(16, 400)
        Me.chkUseSpecialPicklistSorting.Name = "chkUseSpecialPicklistSorting"
        Me.chkUseSpecialPicklistSorting.Size = New System.Drawing.Size(272, 20)
        Me.chkUseSpecialPicklistSorting.TabIndex = 491
        Me.chkUseSpecialPicklistSorting.Text = "Use Special Picklist Sorting:"
        '
        'chkWarehouseVerificationCredit
        '
        Appearance32.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.FontData.Name = "Arial"
        Appearance32.FontData.SizeInPoints = 10.0!
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkWarehouseVerificationCredit.Appearance = Appearance32
        Me.chkWarehouseVerificationCredit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkWarehouseVerificationCredit.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWarehouseVerificationCredit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWarehouseVerificationCredit.Location = New System.Drawing.Point(304, 400)
        Me.chkWarehouseVerificationCredit.Name = "chkWarehouseVerificationCredit"
        Me.chkWarehouseVerificationCredit.Size = New System.Drawing.Size(272, 20)
        Me.chkWarehouseVerificationCredit.TabIndex = 492
        Me.chkWarehouseVerificationCredit.Text = "Warehouse Auto Crediting:"
        '
        'chkFacilityCreditImport
        '
        Appearance33.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.FontData.Name = "Arial"
        Appearance33.FontData.SizeInPoints = 10.0!
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkFacilityCreditImport.Appearance = Appearance33
        Me.chkFacilityCreditImport.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkFacilityCreditImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFacilityCreditImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFacilityCreditImport.Location = New System.Drawing.Point(304, 424)
        Me.chkFacilityCreditImport.Name = "chkFacilityCreditImport"
        Me.chkFacilityCreditImport.Size = New System.Drawing.Size(272, 20)
        Me.chkFacilityCreditImport.TabIndex = 493
        Me.chkFacilityCreditImport.Text = "Facility Credit Import:"
        '
        'chkBinLocationsInvCountSheetExt
        '
        Appearance34.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.FontData.Name = "Arial"
        Appearance34.FontData.SizeInPoints = 10.0!
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkBinLocationsInvCountSheetExt.Appearance = Appearance34
        Me.chkBinLocationsInvCountSheetExt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkBinLocationsInvCountSheetExt.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBinLocationsInvCountSheetExt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBinLocationsInvCountSheetExt.Location = New System.Drawing.Point(304, 72)
        Me.chkBinLocationsInvCountSheetExt.Name = "chkBinLocationsInvCountSheetExt"
        Me.chkBinLocationsInvCountSheetExt.Size = New System.Drawing.Size(272, 20)
        Me.chkBinLocationsInvCountSheetExt.TabIndex = 494
        Me.chkBinLocationsInvCountSheetExt.Text = "Bin Locations on Inv Count Sheet Ext"
        '
        'cmbDefaultCreditReason
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbDefaultCreditReason.Appearance = Appearance35
        Me.cmbDefaultCreditReason.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbDefaultCreditReason.ButtonAppearance = Appearance36
        Me.cmbDefaultCreditReason.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbDefaultCreditReason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmbDefaultCreditReason.Location = New System.Drawing.Point(40, 448)
        Me.cmbDefaultCreditReason.Name = "cmbDefaultCreditReason"
        Me.cmbDefaultCreditReason.Size = New System.Drawing.Size(248, 19)
        Me.cmbDefaultCreditReason.TabIndex = 496
        Me.cmbDefaultCreditReason.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel9.Appearance = Appearance37
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 424)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(152, 16)
        Me.UltraLabel9.TabIndex = 497
        Me.UltraLabel9.Text = "Default Credit Reason:"
        '
        'chkDisableCommissionInGetTotals
        '
        Appearance38.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.FontData.Name = "Arial"
        Appearance38.FontData.SizeInPoints = 10.0!
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkDisableCommissionInGetTotals.Appearance = Appearance38
        Me.chkDisableCommissionInGetTotals.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkDisableCommissionInGetTotals.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDisableCommissionInGetTotals.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDisableCommissionInGetTotals.Location = New System.Drawing.Point(304, 96)
        Me.chkDisableCommissionInGetTotals.Name = "chkDisableCommissionInGetTotals"
        Me.chkDisableCommissionInGetTotals.Size = New System.Drawing.Size(272, 20)
        Me.chkDisableCommissionInGetTotals.TabIndex = 498
        Me.chkDisableCommissionInGetTotals.Text = "Disable Commission In GetTotals"
        '
        'chkKSDOCJUVOrdersExportEnabled
        '
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.FontData.Name = "Arial"
        Appearance39.FontData.SizeInPoints = 10.0!
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkKSDOCJUVOrdersExportEnabled.Appearance = Appearance39
        Me.chkKSDOCJUVOrdersExportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkKSDOCJUVOrdersExportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkKSDOCJUVOrdersExportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKSDOCJUVOrdersExportEnabled.Location = New System.Drawing.Point(304, 184)
        Me.chkKSDOCJUVOrdersExportEnabled.Name = "chkKSDOCJUVOrdersExportEnabled"
        Me.chkKSDOCJUVOrdersExportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkKSDOCJUVOrdersExportEnabled.TabIndex = 499
        Me.chkKSDOCJUVOrdersExportEnabled.Text = "CYTEDEX Order Export Enabled:"
        '
        'tmKSDOCJUVOrdersExportTime
        '
        Me.tmKSDOCJUVOrdersExportTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmKSDOCJUVOrdersExportTime.InputMask = "{LOC}hh:mm tt"
        Me.tmKSDOCJUVOrdersExportTime.Location = New System.Drawing.Point(440, 232)
        Me.tmKSDOCJUVOrdersExportTime.Name = "tmKSDOCJUVOrdersExportTime"
        Me.tmKSDOCJUVOrdersExportTime.NonAutoSizeHeight = 20
        Me.tmKSDOCJUVOrdersExportTime.Size = New System.Drawing.Size(80, 20)
        Me.tmKSDOCJUVOrdersExportTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmKSDOCJUVOrdersExportTime.TabIndex = 503
        Me.tmKSDOCJUVOrdersExportTime.Text = "12:00 AM"
        '
        'UltraLabel10
        '
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel10.Appearance = Appearance40
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(312, 232)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel10.TabIndex = 504
        Me.UltraLabel10.Text = "Export Time:"
        '
        'UltraLabel11
        '
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel11.Appearance = Appearance41
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(312, 208)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel11.TabIndex = 502
        Me.UltraLabel11.Text = "Folder:"
        '
        'cmdKSDOCJUVOrdersExport
        '
        Appearance42.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance42.Image = CType(resources.GetObject("Appearance42.Image"), Object)
        Me.cmdKSDOCJUVOrdersExport.Appearance = Appearance42
        Me.cmdKSDOCJUVOrdersExport.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdKSDOCJUVOrdersExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdKSDOCJUVOrdersExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKSDOCJUVOrdersExport.Location = New System.Drawing.Point(560, 208)
        Me.cmdKSDOCJUVOrdersExport.Name = "cmdKSDOCJUVOrdersExport"
        Me.cmdKSDOCJUVOrdersExport.ShowFocusRect = False
        Me.cmdKSDOCJUVOrdersExport.ShowOutline = False
        Me.cmdKSDOCJUVOrdersExport.Size = New System.Drawing.Size(19, 22)
        Me.cmdKSDOCJUVOrdersExport.TabIndex = 501
        Me.cmdKSDOCJUVOrdersExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtKSDOCJUVOrdersExportFolder
        '
        Appearance43.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtKSDOCJUVOrdersExportFolder.Appearance = Appearance43
        Me.txtKSDOCJUVOrdersExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtKSDOCJUVOrdersExportFolder.Location = New System.Drawing.Point(368, 208)
        Me.txtKSDOCJUVOrdersExportFolder.Name = "txtKSDOCJUVOrdersExportFolder"
        Me.txtKSDOCJUVOrdersExportFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtKSDOCJUVOrdersExportFolder.TabIndex = 500
        Me.txtKSDOCJUVOrdersExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'tmKSDOCJUVCreditsExportTime
        '
        Me.tmKSDOCJUVCreditsExportTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmKSDOCJUVCreditsExportTime.InputMask = "{LOC}hh:mm tt"
        Me.tmKSDOCJUVCreditsExportTime.Location = New System.Drawing.Point(440, 304)
        Me.tmKSDOCJUVCreditsExportTime.Name = "tmKSDOCJUVCreditsExportTime"
        Me.tmKSDOCJUVCreditsExportTime.NonAutoSizeHeight = 20
        Me.tmKSDOCJUVCreditsExportTime.Size = New System.Drawing.Size(80, 20)
        Me.tmKSDOCJUVCreditsExportTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmKSDOCJUVCreditsExportTime.TabIndex = 509
        Me.tmKSDOCJUVCreditsExportTime.Text = "12:00 AM"
        '
        'UltraLabel12
        '
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel12.Appearance = Appearance44
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(312, 304)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel12.TabIndex = 510
        Me.UltraLabel12.Text = "Export Time:"
        '
        'UltraLabel13
        '
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel13.Appearance = Appearance45
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(312, 280)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel13.TabIndex = 508
        Me.UltraLabel13.Text = "Folder:"
        '
        'cmdKSDOCJUVCreditsExport
        '
        Appearance46.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance46.Image = CType(resources.GetObject("Appearance46.Image"), Object)
        Me.cmdKSDOCJUVCreditsExport.Appearance = Appearance46
        Me.cmdKSDOCJUVCreditsExport.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdKSDOCJUVCreditsExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdKSDOCJUVCreditsExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKSDOCJUVCreditsExport.Location = New System.Drawing.Point(560, 280)
        Me.cmdKSDOCJUVCreditsExport.Name = "cmdKSDOCJUVCreditsExport"
        Me.cmdKSDOCJUVCreditsExport.ShowFocusRect = False
        Me.cmdKSDOCJUVCreditsExport.ShowOutline = False
        Me.cmdKSDOCJUVCreditsExport.Size = New System.Drawing.Size(19, 22)
        Me.cmdKSDOCJUVCreditsExport.TabIndex = 507
        Me.cmdKSDOCJUVCreditsExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtKSDOCJUVCreditsExportFolder
        '
        Appearance47.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtKSDOCJUVCreditsExportFolder.Appearance = Appearance47
        Me.txtKSDOCJUVCreditsExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtKSDOCJUVCreditsExportFolder.Location = New System.Drawing.Point(368, 280)
        Me.txtKSDOCJUVCreditsExportFolder.Name = "txtKSDOCJUVCreditsExportFolder"
        Me.txtKSDOCJUVCreditsExportFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtKSDOCJUVCreditsExportFolder.TabIndex = 506
        Me.txtKSDOCJUVCreditsExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkKSDOCJUVCreditsExportEnabled
        '
        Appearance48.FontData.BoldAsString = "True"
        Appearance48.FontData.Name = "Arial"
        Appearance48.FontData.SizeInPoints = 10.0!
        Appearance48.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkKSDOCJUVCreditsExportEnabled.Appearance = Appearance48
        Me.chkKSDOCJUVCreditsExportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkKSDOCJUVCreditsExportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkKSDOCJUVCreditsExportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKSDOCJUVCreditsExportEnabled.Location = New System.Drawing.Point(304, 256)
        Me.chkKSDOCJUVCreditsExportEnabled.Name = "chkKSDOCJUVCreditsExportEnabled"
        Me.chkKSDOCJUVCreditsExportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkKSDOCJUVCreditsExportEnabled.TabIndex = 505
        Me.chkKSDOCJUVCreditsExportEnabled.Text = "CYTEDEX Credits Export Enabled:"
        '
        'tmKSDOCJUVGrossSalesExportTime
        '
        Me.tmKSDOCJUVGrossSalesExportTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmKSDOCJUVGrossSalesExportTime.InputMask = "{LOC}hh:mm tt"
        Me.tmKSDOCJUVGrossSalesExportTime.Location = New System.Drawing.Point(440, 376)
        Me.tmKSDOCJUVGrossSalesExportTime.Name = "tmKSDOCJUVGrossSalesExportTime"
        Me.tmKSDOCJUVGrossSalesExportTime.NonAutoSizeHeight = 20
        Me.tmKSDOCJUVGrossSalesExportTime.Size = New System.Drawing.Size(80, 20)
        Me.tmKSDOCJUVGrossSalesExportTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmKSDOCJUVGrossSalesExportTime.TabIndex = 515
        Me.tmKSDOCJUVGrossSalesExportTime.Text = "12:00 AM"
        '
        'UltraLabel14
        '
        Appearance49.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel14.Appearance = Appearance49
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(312, 376)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel14.TabIndex = 516
        Me.UltraLabel14.Text = "Export Time:"
        '
        'UltraLabel15
        '
        Appearance50.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel15.Appearance = Appearance50
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(312, 352)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel15.TabIndex = 514
        Me.UltraLabel15.Text = "Folder:"
        '
        'cmdKSDOCJUVGrossSalesExport
        '
        Appearance51.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance51.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        Me.cmdKSDOCJUVGrossSalesExport.Appearance = Appearance51
        Me.cmdKSDOCJUVGrossSalesExport.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdKSDOCJUVGrossSalesExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdKSDOCJUVGrossSalesExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKSDOCJUVGrossSalesExport.Location = New System.Drawing.Point(560, 352)
        Me.cmdKSDOCJUVGrossSalesExport.Name = "cmdKSDOCJUVGrossSalesExport"
        Me.cmdKSDOCJUVGrossSalesExport.ShowFocusRect = False
        Me.cmdKSDOCJUVGrossSalesExport.ShowOutline = False
        Me.cmdKSDOCJUVGrossSalesExport.Size = New System.Drawing.Size(19, 22)
        Me.cmdKSDOCJUVGrossSalesExport.TabIndex = 513
        Me.cmdKSDOCJUVGrossSalesExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtKSDOCJUVGrossSalesExportFolder
        '
        Appearance52.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtKSDOCJUVGrossSalesExportFolder.Appearance = Appearance52
        Me.txtKSDOCJUVGrossSalesExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtKSDOCJUVGrossSalesExportFolder.Location = New System.Drawing.Point(368, 352)
        Me.txtKSDOCJUVGrossSalesExportFolder.Name = "txtKSDOCJUVGrossSalesExportFolder"
        Me.txtKSDOCJUVGrossSalesExportFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtKSDOCJUVGrossSalesExportFolder.TabIndex = 512
        Me.txtKSDOCJUVGrossSalesExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkKSDOCJUVGrossSalesExportEnabled
        '
        Appearance53.FontData.BoldAsString = "True"
        Appearance53.FontData.Name = "Arial"
        Appearance53.FontData.SizeInPoints = 10.0!
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkKSDOCJUVGrossSalesExportEnabled.Appearance = Appearance53
        Me.chkKSDOCJUVGrossSalesExportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkKSDOCJUVGrossSalesExportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkKSDOCJUVGrossSalesExportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKSDOCJUVGrossSalesExportEnabled.Location = New System.Drawing.Point(304, 328)
        Me.chkKSDOCJUVGrossSalesExportEnabled.Name = "chkKSDOCJUVGrossSalesExportEnabled"
        Me.chkKSDOCJUVGrossSalesExportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkKSDOCJUVGrossSalesExportEnabled.TabIndex = 511
        Me.chkKSDOCJUVGrossSalesExportEnabled.Text = "CYTEDEX Gross Sales Export Enabled:"
        '
        'txtIXVELIOExportFacilities
        '
        Appearance54.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtIXVELIOExportFacilities.Appearance = Appearance54
        Me.txtIXVELIOExportFacilities.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIXVELIOExportFacilities.Location = New System.Drawing.Point(32, 160)
        Me.txtIXVELIOExportFacilities.Name = "txtIXVELIOExportFacilities"
        Me.txtIXVELIOExportFacilities.Size = New System.Drawing.Size(256, 19)
        Me.txtIXVELIOExportFacilities.TabIndex = 517
        Me.txtIXVELIOExportFacilities.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtKSDOCJUVExportFacilities
        '
        Appearance55.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtKSDOCJUVExportFacilities.Appearance = Appearance55
        Me.txtKSDOCJUVExportFacilities.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtKSDOCJUVExportFacilities.Location = New System.Drawing.Point(320, 160)
        Me.txtKSDOCJUVExportFacilities.Name = "txtKSDOCJUVExportFacilities"
        Me.txtKSDOCJUVExportFacilities.Size = New System.Drawing.Size(256, 19)
        Me.txtKSDOCJUVExportFacilities.TabIndex = 518
        Me.txtKSDOCJUVExportFacilities.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel16
        '
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel16.Appearance = Appearance56
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(16, 136)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel16.TabIndex = 519
        Me.UltraLabel16.Text = "DOC Export Facilities:"
        '
        'UltraLabel17
        '
        Appearance57.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel17.Appearance = Appearance57
        Me.UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel17.Location = New System.Drawing.Point(304, 136)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(232, 24)
        Me.UltraLabel17.TabIndex = 520
        Me.UltraLabel17.Text = "DOC Juvenile Export Facilities:"
        '
        'chkIXVELIOTelmerioAvgProfitOnPricelistPrint
        '
        Appearance58.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance58.FontData.BoldAsString = "True"
        Appearance58.FontData.Name = "Arial"
        Appearance58.FontData.SizeInPoints = 10.0!
        Appearance58.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint.Appearance = Appearance58
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint.Location = New System.Drawing.Point(304, 447)
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint.Name = "chkIXVELIOTelmerioAvgProfitOnPricelistPrint"
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint.Size = New System.Drawing.Size(272, 20)
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint.TabIndex = 521
        Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint.Text = "Average Profit on Pricelist Print"
        '
        'frmIXVELIOInterfaceConfiguration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 545)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint)
        Me.Controls.Add(Me.UltraLabel17)
        Me.Controls.Add(Me.UltraLabel16)
        Me.Controls.Add(Me.txtKSDOCJUVExportFacilities)
        Me.Controls.Add(Me.txtIXVELIOExportFacilities)
        Me.Controls.Add(Me.tmKSDOCJUVGrossSalesExportTime)
        Me.Controls.Add(Me.UltraLabel14)
        Me.Controls.Add(Me.UltraLabel15)
        Me.Controls.Add(Me.cmdKSDOCJUVGrossSalesExport)
        Me.Controls.Add(Me.txtKSDOCJUVGrossSalesExportFolder)
        Me.Controls.Add(Me.chkKSDOCJUVGrossSalesExportEnabled)
        Me.Controls.Add(Me.tmKSDOCJUVCreditsExportTime)
        Me.Controls.Add(Me.UltraLabel12)
        Me.Controls.Add(Me.UltraLabel13)
        Me.Controls.Add(Me.cmdKSDOCJUVCreditsExport)
        Me.Controls.Add(Me.txtKSDOCJUVCreditsExportFolder)
        Me.Controls.Add(Me.chkKSDOCJUVCreditsExportEnabled)
        Me.Controls.Add(Me.tmKSDOCJUVOrdersExportTime)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.UltraLabel11)
        Me.Controls.Add(Me.cmdKSDOCJUVOrdersExport)
        Me.Controls.Add(Me.txtKSDOCJUVOrdersExportFolder)
        Me.Controls.Add(Me.chkKSDOCJUVOrdersExportEnabled)
        Me.Controls.Add(Me.chkDisableCommissionInGetTotals)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.cmbDefaultCreditReason)
        Me.Controls.Add(Me.chkBinLocationsInvCountSheetExt)
        Me.Controls.Add(Me.chkFacilityCreditImport)
        Me.Controls.Add(Me.chkWarehouseVerificationCredit)
        Me.Controls.Add(Me.chkUseSpecialPicklistSorting)
        Me.Controls.Add(Me.tmIXVELIOGrossSalesExportTime)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.tmIXVELIOCreditsExportTime)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.tmIXVELIOOrdersExportTime)
        Me.Controls.Add(Me.UltraLabel193)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.cmdIXVELIOGrossSalesExport)
        Me.Controls.Add(Me.txtIXVELIOGrossSalesExportFolder)
        Me.Controls.Add(Me.chkIXVELIOGrossSalesExportEnabled)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmdIXVELIOCreditsExport)
        Me.Controls.Add(Me.txtIXVELIOCreditsExportFolder)
        Me.Controls.Add(Me.chkIXVELIOCreditsExportEnabled)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmdIXVELIOOrdersExport)
        Me.Controls.Add(Me.txtIXVELIOOrdersExportFolder)
        Me.Controls.Add(Me.chkIXVELIOOrdersExportEnabled)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.cmdIXVELIOPropertyImportFolder)
        Me.Controls.Add(Me.txtIXVELIOPropertyImportFolder)
        Me.Controls.Add(Me.chkIXVELIOPropertyImportEnabled)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cmdIXVELIOResidentImportFolder)
        Me.Controls.Add(Me.txtIXVELIOResidentImportFolder)
        Me.Controls.Add(Me.chkIXVELIOResidentImportEnabled)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel366)
        Me.Controls.Add(Me.cmdIXVELIOBalanceImportFolder)
        Me.Controls.Add(Me.txtIXVELIOBalanceImportFolder)
        Me.Controls.Add(Me.chkIXVELIOBalanceImportEnabled)
        Me.Controls.Add(Me.UltraLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIXVELIOInterfaceConfiguration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "IXVELIO Interface Config"
        Me.TopMost = True
        CType(Me.txtIXVELIOBalanceImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIXVELIOBalanceImportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIXVELIOResidentImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIXVELIOResidentImportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIXVELIOPropertyImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIXVELIOPropertyImportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIXVELIOOrdersExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIXVELIOOrdersExportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIXVELIOCreditsExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIXVELIOCreditsExportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIXVELIOGrossSalesExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIXVELIOGrossSalesExportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseSpecialPicklistSorting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWarehouseVerificationCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFacilityCreditImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBinLocationsInvCountSheetExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDefaultCreditReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDisableCommissionInGetTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKSDOCJUVOrdersExportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKSDOCJUVOrdersExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKSDOCJUVCreditsExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKSDOCJUVCreditsExportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKSDOCJUVGrossSalesExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKSDOCJUVGrossSalesExportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIXVELIOExportFacilities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKSDOCJUVExportFacilities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIXVELIOTelmerioAvgProfitOnPricelistPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel366 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdIXVELIOBalanceImportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtIXVELIOBalanceImportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkIXVELIOBalanceImportEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdIXVELIOResidentImportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtIXVELIOResidentImportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkIXVELIOResidentImportEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdIXVELIOPropertyImportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtIXVELIOPropertyImportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkIXVELIOPropertyImportEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtIXVELIOOrdersExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtIXVELIOCreditsExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtIXVELIOGrossSalesExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents tmIXVELIOOrdersExportTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel193 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmIXVELIOCreditsExportTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmIXVELIOGrossSalesExportTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkIXVELIOOrdersExportEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIXVELIOCreditsExportEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIXVELIOGrossSalesExportEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdIXVELIOOrdersExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdIXVELIOCreditsExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdIXVELIOGrossSalesExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkUseSpecialPicklistSorting As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWarehouseVerificationCredit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFacilityCreditImport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBinLocationsInvCountSheetExt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbDefaultCreditReason As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDisableCommissionInGetTotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkKSDOCJUVOrdersExportEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents tmKSDOCJUVOrdersExportTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdKSDOCJUVOrdersExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtKSDOCJUVOrdersExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdKSDOCJUVCreditsExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtKSDOCJUVCreditsExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkKSDOCJUVCreditsExportEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents tmKSDOCJUVCreditsExportTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents tmKSDOCJUVGrossSalesExportTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdKSDOCJUVGrossSalesExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtKSDOCJUVGrossSalesExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkKSDOCJUVGrossSalesExportEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtIXVELIOExportFacilities As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtKSDOCJUVExportFacilities As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkIXVELIOTelmerioAvgProfitOnPricelistPrint As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
