<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBondFundEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFundName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblFundName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCheckPayTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCheckPayTo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UcContactList1 As appLockdown.ucContactList
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents afCounty As appLockdown.ucAccountFind
    Friend WithEvents cmdNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblBondFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNewFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSweepIndividualChecks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblHide As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPhone As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblZIP As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAddress As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBusinessPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtBusinessZIP As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBusinessState As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBusinessCity As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBusinessStreet As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtVendorNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblVendorNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZipCode As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents lblBankAccount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBondFundEdit))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFundName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblFundName = New Infragistics.Win.Misc.UltraLabel
        Me.lblCheckPayTo = New Infragistics.Win.Misc.UltraLabel
        Me.txtCheckPayTo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UcContactList1 = New appLockdown.ucContactList
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton
        Me.lblBondFund = New Infragistics.Win.Misc.UltraLabel
        Me.afCounty = New appLockdown.ucAccountFind
        Me.cmdNew = New Infragistics.Win.Misc.UltraButton
        Me.lblNewFund = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.chkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkSweepIndividualChecks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblHide = New Infragistics.Win.Misc.UltraLabel
        Me.txtBusinessPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.lblPhone = New Infragistics.Win.Misc.UltraLabel
        Me.txtBusinessZIP = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblZIP = New Infragistics.Win.Misc.UltraLabel
        Me.txtBusinessState = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblState = New Infragistics.Win.Misc.UltraLabel
        Me.txtBusinessCity = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblCity = New Infragistics.Win.Misc.UltraLabel
        Me.txtBusinessStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblAddress = New Infragistics.Win.Misc.UltraLabel
        Me.txtVendorNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblVendorNumber = New Infragistics.Win.Misc.UltraLabel
        Me.txtZipCode = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.lblBankAccount = New Infragistics.Win.Misc.UltraLabel
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        CType(Me.txtFundName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCheckPayTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessZIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVendorNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(75, Byte), CType(50, Byte))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(720, 332)
        Me.UltraLabel1.TabIndex = 174
        '
        'txtFundName
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtFundName.Appearance = Appearance2
        Me.txtFundName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFundName.Location = New System.Drawing.Point(136, 104)
        Me.txtFundName.Name = "txtFundName"
        Me.txtFundName.Size = New System.Drawing.Size(320, 22)
        Me.txtFundName.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtFundName.TabIndex = 2
        '
        'lblFundName
        '
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.lblFundName.Appearance = Appearance3
        Me.lblFundName.BackColor = System.Drawing.Color.Transparent
        Me.lblFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFundName.Location = New System.Drawing.Point(16, 104)
        Me.lblFundName.Name = "lblFundName"
        Me.lblFundName.Size = New System.Drawing.Size(104, 24)
        Me.lblFundName.TabIndex = 187
        Me.lblFundName.Text = "Agency Name:"
        '
        'lblCheckPayTo
        '
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.lblCheckPayTo.Appearance = Appearance4
        Me.lblCheckPayTo.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckPayTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckPayTo.Location = New System.Drawing.Point(16, 128)
        Me.lblCheckPayTo.Name = "lblCheckPayTo"
        Me.lblCheckPayTo.Size = New System.Drawing.Size(112, 24)
        Me.lblCheckPayTo.TabIndex = 186
        Me.lblCheckPayTo.Text = "Checks Paid To:"
        '
        'txtCheckPayTo
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtCheckPayTo.Appearance = Appearance5
        Me.txtCheckPayTo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCheckPayTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckPayTo.Location = New System.Drawing.Point(136, 128)
        Me.txtCheckPayTo.Name = "txtCheckPayTo"
        Me.txtCheckPayTo.Size = New System.Drawing.Size(320, 22)
        Me.txtCheckPayTo.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtCheckPayTo.TabIndex = 3
        '
        'UcContactList1
        '
        Me.UcContactList1.IsNewEntity = False
        Me.UcContactList1.Location = New System.Drawing.Point(24, 304)
        Me.UcContactList1.Mode = appLockdown.ucContactList.ContactMode.Standard
        Me.UcContactList1.Name = "UcContactList1"
        Me.UcContactList1.Size = New System.Drawing.Size(704, 128)
        Me.UcContactList1.TabIndex = 188
        Me.UcContactList1.Visible = False
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = resources.GetObject("Appearance6.Image")
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance6
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(384, 280)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.CmdClose.TabIndex = 13
        Me.CmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance7.Image = resources.GetObject("Appearance7.Image")
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance7
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(240, 280)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "Save"
        '
        'lblBondFund
        '
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblBondFund.Appearance = Appearance8
        Me.lblBondFund.BackColor = System.Drawing.Color.Transparent
        Me.lblBondFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBondFund.Location = New System.Drawing.Point(16, 16)
        Me.lblBondFund.Name = "lblBondFund"
        Me.lblBondFund.Size = New System.Drawing.Size(120, 24)
        Me.lblBondFund.TabIndex = 190
        Me.lblBondFund.Text = "Pick an Agency:"
        '
        'afCounty
        '
        Me.afCounty.AllowAllIDSearches = True
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.afCounty.Appearance = Appearance9
        Me.afCounty.AutoSelectNextControl = True
        Me.afCounty.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.afCounty.ButtonAppearance = Appearance10
        Me.afCounty.ContextMenuDisabled = False
        Me.afCounty.DisplayInactive = True
        Me.afCounty.DisplayMerged = False
        Me.afCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afCounty.FuzzySearch = False
        Me.afCounty.Location = New System.Drawing.Point(136, 16)
        Me.afCounty.Name = "afCounty"
        Me.afCounty.ShowBondSiteFunds = False
        Me.afCounty.ShowBondsmen = False
        Me.afCounty.ShowDebitFunds = False
        Me.afCounty.ShowEmployers = False
        Me.afCounty.ShowFullMenu = True
        Me.afCounty.ShowResidents = False
        Me.afCounty.ShowSiteFunds = False
        Me.afCounty.Size = New System.Drawing.Size(272, 22)
        Me.afCounty.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.afCounty.TabIndex = 0
        '
        'cmdNew
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance11.Image = resources.GetObject("Appearance11.Image")
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdNew.Appearance = Appearance11
        Me.cmdNew.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNew.Location = New System.Drawing.Point(472, 8)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(240, 40)
        Me.cmdNew.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.cmdNew.TabIndex = 1
        Me.cmdNew.TabStop = False
        Me.cmdNew.Text = "Create a New Agency"
        '
        'lblNewFund
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Center
        Me.lblNewFund.Appearance = Appearance12
        Me.lblNewFund.BackColor = System.Drawing.Color.Transparent
        Me.lblNewFund.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewFund.Location = New System.Drawing.Point(228, 56)
        Me.lblNewFund.Name = "lblNewFund"
        Me.lblNewFund.Size = New System.Drawing.Size(264, 24)
        Me.lblNewFund.TabIndex = 193
        Me.lblNewFund.Text = "Adding New Agency"
        Me.lblNewFund.Visible = False
        '
        'UltraLabel3
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(75, Byte), CType(50, Byte))
        Appearance13.TextHAlign = Infragistics.Win.HAlign.Center
        Me.UltraLabel3.Appearance = Appearance13
        Me.UltraLabel3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(416, 16)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel3.TabIndex = 192
        Me.UltraLabel3.Text = "OR"
        '
        'chkActive
        '
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.chkActive.Appearance = Appearance14
        Me.chkActive.Location = New System.Drawing.Point(480, 105)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(88, 20)
        Me.chkActive.TabIndex = 200
        Me.chkActive.TabStop = False
        Me.chkActive.Text = "Active"
        '
        'chkSweepIndividualChecks
        '
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 10.0!
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.chkSweepIndividualChecks.Appearance = Appearance15
        Me.chkSweepIndividualChecks.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSweepIndividualChecks.Location = New System.Drawing.Point(480, 128)
        Me.chkSweepIndividualChecks.Name = "chkSweepIndividualChecks"
        Me.chkSweepIndividualChecks.Size = New System.Drawing.Size(232, 32)
        Me.chkSweepIndividualChecks.TabIndex = 201
        Me.chkSweepIndividualChecks.TabStop = False
        Me.chkSweepIndividualChecks.Text = "Print Individual Checks on Bond Agency Payments"
        '
        'lblHide
        '
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(75, Byte), CType(50, Byte))
        Me.lblHide.Appearance = Appearance16
        Me.lblHide.Location = New System.Drawing.Point(16, 56)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(688, 216)
        Me.lblHide.TabIndex = 202
        '
        'txtBusinessPhone
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 9.75!
        Me.txtBusinessPhone.Appearance = Appearance17
        Me.txtBusinessPhone.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBusinessPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.txtBusinessPhone.InputMask = "(###) ###-####"
        Me.txtBusinessPhone.Location = New System.Drawing.Point(136, 152)
        Me.txtBusinessPhone.Name = "txtBusinessPhone"
        Me.txtBusinessPhone.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtBusinessPhone.TabIndex = 5
        Me.txtBusinessPhone.Text = "() -"
        '
        'lblPhone
        '
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Me.lblPhone.Appearance = Appearance18
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(16, 152)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(56, 21)
        Me.lblPhone.TabIndex = 326
        Me.lblPhone.Text = "Phone:"
        '
        'txtBusinessZIP
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtBusinessZIP.Appearance = Appearance19
        Me.txtBusinessZIP.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBusinessZIP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusinessZIP.Location = New System.Drawing.Point(312, 224)
        Me.txtBusinessZIP.MaxLength = 50
        Me.txtBusinessZIP.Name = "txtBusinessZIP"
        Me.txtBusinessZIP.Nullable = False
        Me.txtBusinessZIP.Size = New System.Drawing.Size(88, 22)
        Me.txtBusinessZIP.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtBusinessZIP.TabIndex = 9
        '
        'lblZIP
        '
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.lblZIP.Appearance = Appearance20
        Me.lblZIP.BackColor = System.Drawing.Color.White
        Me.lblZIP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZIP.Location = New System.Drawing.Point(256, 224)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(48, 21)
        Me.lblZIP.TabIndex = 6
        Me.lblZIP.Text = "ZIP:"
        '
        'txtBusinessState
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtBusinessState.Appearance = Appearance21
        Me.txtBusinessState.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBusinessState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusinessState.Location = New System.Drawing.Point(136, 224)
        Me.txtBusinessState.MaxLength = 50
        Me.txtBusinessState.Name = "txtBusinessState"
        Me.txtBusinessState.Nullable = False
        Me.txtBusinessState.Size = New System.Drawing.Size(40, 22)
        Me.txtBusinessState.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtBusinessState.TabIndex = 8
        '
        'lblState
        '
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Me.lblState.Appearance = Appearance22
        Me.lblState.BackColor = System.Drawing.Color.White
        Me.lblState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.Location = New System.Drawing.Point(16, 224)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(48, 21)
        Me.lblState.TabIndex = 325
        Me.lblState.Text = "State:"
        '
        'txtBusinessCity
        '
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtBusinessCity.Appearance = Appearance23
        Me.txtBusinessCity.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBusinessCity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusinessCity.Location = New System.Drawing.Point(136, 200)
        Me.txtBusinessCity.MaxLength = 50
        Me.txtBusinessCity.Name = "txtBusinessCity"
        Me.txtBusinessCity.Nullable = False
        Me.txtBusinessCity.Size = New System.Drawing.Size(264, 22)
        Me.txtBusinessCity.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtBusinessCity.TabIndex = 7
        '
        'lblCity
        '
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.DimGray
        Me.lblCity.Appearance = Appearance24
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.Location = New System.Drawing.Point(16, 200)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(40, 21)
        Me.lblCity.TabIndex = 324
        Me.lblCity.Text = "City:"
        '
        'txtBusinessStreet
        '
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtBusinessStreet.Appearance = Appearance25
        Me.txtBusinessStreet.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBusinessStreet.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusinessStreet.Location = New System.Drawing.Point(136, 176)
        Me.txtBusinessStreet.MaxLength = 50
        Me.txtBusinessStreet.Name = "txtBusinessStreet"
        Me.txtBusinessStreet.Nullable = False
        Me.txtBusinessStreet.Size = New System.Drawing.Size(264, 22)
        Me.txtBusinessStreet.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtBusinessStreet.TabIndex = 6
        '
        'lblAddress
        '
        Appearance26.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.ForeColor = System.Drawing.Color.DimGray
        Me.lblAddress.Appearance = Appearance26
        Me.lblAddress.BackColor = System.Drawing.Color.White
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(16, 176)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(88, 21)
        Me.lblAddress.TabIndex = 323
        Me.lblAddress.Text = "Address:"
        '
        'txtVendorNumber
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtVendorNumber.Appearance = Appearance27
        Me.txtVendorNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtVendorNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorNumber.Location = New System.Drawing.Point(136, 152)
        Me.txtVendorNumber.MaxLength = 50
        Me.txtVendorNumber.Name = "txtVendorNumber"
        Me.txtVendorNumber.Nullable = False
        Me.txtVendorNumber.Size = New System.Drawing.Size(88, 22)
        Me.txtVendorNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtVendorNumber.TabIndex = 4
        Me.txtVendorNumber.Visible = False
        '
        'lblVendorNumber
        '
        Appearance28.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Me.lblVendorNumber.Appearance = Appearance28
        Me.lblVendorNumber.BackColor = System.Drawing.Color.White
        Me.lblVendorNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendorNumber.Location = New System.Drawing.Point(16, 152)
        Me.lblVendorNumber.Name = "lblVendorNumber"
        Me.lblVendorNumber.Size = New System.Drawing.Size(112, 21)
        Me.lblVendorNumber.TabIndex = 327
        Me.lblVendorNumber.Text = "Vendor Number:"
        Me.lblVendorNumber.Visible = False
        '
        'txtZipCode
        '
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtZipCode.Appearance = Appearance29
        Me.txtZipCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtZipCode.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.txtZipCode.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.txtZipCode.InputMask = "99999- 9999"
        Me.txtZipCode.Location = New System.Drawing.Point(312, 224)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(88, 20)
        Me.txtZipCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtZipCode.TabIndex = 10
        Me.txtZipCode.Text = "--"
        Me.txtZipCode.Visible = False
        '
        'lblBankAccount
        '
        Appearance30.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.DimGray
        Me.lblBankAccount.Appearance = Appearance30
        Me.lblBankAccount.BackColor = System.Drawing.Color.Transparent
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccount.Location = New System.Drawing.Point(16, 248)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(112, 24)
        Me.lblBankAccount.TabIndex = 330
        Me.lblBankAccount.Text = "Bank Account:"
        '
        'cmbBankAccount
        '
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.cmbBankAccount.Appearance = Appearance31
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBankAccount.ButtonAppearance = Appearance32
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(136, 248)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.cmbBankAccount.TabIndex = 11
        '
        'frmBondFundEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(720, 332)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Controls.Add(Me.cmbBankAccount)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.txtVendorNumber)
        Me.Controls.Add(Me.lblVendorNumber)
        Me.Controls.Add(Me.txtBusinessPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtBusinessZIP)
        Me.Controls.Add(Me.lblZIP)
        Me.Controls.Add(Me.txtBusinessState)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtBusinessCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtBusinessStreet)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.chkSweepIndividualChecks)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.lblNewFund)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.lblBondFund)
        Me.Controls.Add(Me.afCounty)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UcContactList1)
        Me.Controls.Add(Me.txtFundName)
        Me.Controls.Add(Me.lblFundName)
        Me.Controls.Add(Me.lblCheckPayTo)
        Me.Controls.Add(Me.txtCheckPayTo)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblHide)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBondFundEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bond Agency"
        CType(Me.txtFundName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCheckPayTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessZIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
