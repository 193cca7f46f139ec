<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBondEdit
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBondEdit))
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel
        Me.afResident = New ucAccountFind
        Me.afCounty = New ucAccountFind
        Me.lblResident = New Infragistics.Win.Misc.UltraLabel
        Me.lblCounty = New Infragistics.Win.Misc.UltraLabel
        Me.nmAmount = New ucIntegerEdit
        Me.chkCondition1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCondition2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCondition3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCustomCondition = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtCustomCondition = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblCourtDate = New Infragistics.Win.Misc.UltraLabel
        Me.cmbType = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblType = New Infragistics.Win.Misc.UltraLabel
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel
        Me.txtCaseNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblCaseNumber = New Infragistics.Win.Misc.UltraLabel
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton
        Me.cmbContacts = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.timStartup = New System.Windows.Forms.Timer(Me.components)
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.lblEditAgency = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtWarrantNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCitationNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtArrestNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblChangeAmount = New Infragistics.Win.Misc.UltraLabel
        Me.chkChargeFee = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.nmFeeAmount = New ucIntegerEdit
        Me.txtCauseNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblCause = New Infragistics.Win.Misc.UltraLabel
        Me.dtCourtDate = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCourtRoom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkTenPercentDeposit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.dtOffenseDate = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.chkMilitaryTime = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.dtCourtTimeMilitary = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.nmSecondaryFeeAmount = New ucIntegerEdit
        Me.chkSecondaryFee = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.afResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWarrantNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCitationNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArrestNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFeeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCauseNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCourtRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCourtTimeMilitary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSecondaryFeeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackGround
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.lblBackGround.Appearance = Appearance1
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(546, 510)
        Me.lblBackGround.TabIndex = 174
        '
        'afResident
        '
        Me.afResident.AllowAllIDSearches = True
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.afResident.Appearance = Appearance2
        Me.afResident.AutoSelectNextControl = True
        Me.afResident.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.afResident.ButtonAppearance = Appearance3
        Me.afResident.ContextMenuDisabled = False
        Me.afResident.DisplayInactive = False
        Me.afResident.DisplayMerged = False
        Me.afResident.ExcludeGiftCardFund = False
        Me.afResident.ExcludeMergedAccounts = False
        Me.afResident.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afResident.FuzzySearch = False
        Me.afResident.Location = New System.Drawing.Point(136, 368)
        Me.afResident.Name = "afResident"
        Me.afResident.ShowBondSiteFunds = False
        Me.afResident.ShowBondsmen = False
        Me.afResident.ShowDebitFunds = False
        Me.afResident.ShowEmployers = False
        Me.afResident.ShowFullMenu = True
        Me.afResident.ShowResidents = True
        Me.afResident.ShowSiteFunds = False
        Me.afResident.Size = New System.Drawing.Size(320, 22)
        Me.afResident.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.afResident.TabIndex = 0
        Me.afResident.Visible = False
        '
        'afCounty
        '
        Me.afCounty.AllowAllIDSearches = True
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.afCounty.Appearance = Appearance4
        Me.afCounty.AutoSelectNextControl = True
        Me.afCounty.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.afCounty.ButtonAppearance = Appearance5
        Me.afCounty.ContextMenuDisabled = False
        Me.afCounty.DisplayInactive = False
        Me.afCounty.DisplayMerged = False
        Me.afCounty.ExcludeGiftCardFund = False
        Me.afCounty.ExcludeMergedAccounts = False
        Me.afCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afCounty.FuzzySearch = False
        Me.afCounty.Location = New System.Drawing.Point(152, 56)
        Me.afCounty.Name = "afCounty"
        Me.afCounty.ShowBondSiteFunds = False
        Me.afCounty.ShowBondsmen = False
        Me.afCounty.ShowDebitFunds = False
        Me.afCounty.ShowEmployers = False
        Me.afCounty.ShowFullMenu = True
        Me.afCounty.ShowResidents = False
        Me.afCounty.ShowSiteFunds = False
        Me.afCounty.Size = New System.Drawing.Size(264, 22)
        Me.afCounty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.afCounty.TabIndex = 0
        '
        'lblResident
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.lblResident.Appearance = Appearance6
        Me.lblResident.BackColor = System.Drawing.Color.Transparent
        Me.lblResident.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResident.Location = New System.Drawing.Point(32, 16)
        Me.lblResident.Name = "lblResident"
        Me.lblResident.Size = New System.Drawing.Size(104, 24)
        Me.lblResident.TabIndex = 187
        Me.lblResident.Text = "Resident:"
        Me.lblResident.Visible = False
        '
        'lblCounty
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Me.lblCounty.Appearance = Appearance7
        Me.lblCounty.BackColor = System.Drawing.Color.Transparent
        Me.lblCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounty.Location = New System.Drawing.Point(16, 56)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(104, 24)
        Me.lblCounty.TabIndex = 188
        Me.lblCounty.Text = "Agency:"
        '
        'nmAmount
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.TextHAlign = Infragistics.Win.HAlign.Right
        Me.nmAmount.Appearance = Appearance8
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = False
        Me.nmAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount.ForeColor = System.Drawing.Color.Black
        Me.nmAmount.Location = New System.Drawing.Point(152, 256)
        Me.nmAmount.MaxValue = 15000000.0R
        Me.nmAmount.MinValue = 0.0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount.TabIndex = 10
        Me.nmAmount.Text = "$0.00"
        Me.nmAmount.Value = 0L
        '
        'chkCondition1
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 10.0!
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.chkCondition1.Appearance = Appearance9
        Me.chkCondition1.Location = New System.Drawing.Point(32, 352)
        Me.chkCondition1.Name = "chkCondition1"
        Me.chkCondition1.Size = New System.Drawing.Size(464, 20)
        Me.chkCondition1.TabIndex = 190
        Me.chkCondition1.Text = "Condition1"
        Me.chkCondition1.Visible = False
        '
        'chkCondition2
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 10.0!
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.chkCondition2.Appearance = Appearance10
        Me.chkCondition2.Location = New System.Drawing.Point(32, 376)
        Me.chkCondition2.Name = "chkCondition2"
        Me.chkCondition2.Size = New System.Drawing.Size(464, 20)
        Me.chkCondition2.TabIndex = 191
        Me.chkCondition2.Text = "Condition2"
        Me.chkCondition2.Visible = False
        '
        'chkCondition3
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 10.0!
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.chkCondition3.Appearance = Appearance11
        Me.chkCondition3.Location = New System.Drawing.Point(32, 400)
        Me.chkCondition3.Name = "chkCondition3"
        Me.chkCondition3.Size = New System.Drawing.Size(464, 20)
        Me.chkCondition3.TabIndex = 192
        Me.chkCondition3.Text = "Condition3"
        Me.chkCondition3.Visible = False
        '
        'chkCustomCondition
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 10.0!
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.chkCustomCondition.Appearance = Appearance12
        Me.chkCustomCondition.Location = New System.Drawing.Point(32, 424)
        Me.chkCustomCondition.Name = "chkCustomCondition"
        Me.chkCustomCondition.Size = New System.Drawing.Size(64, 20)
        Me.chkCustomCondition.TabIndex = 193
        Me.chkCustomCondition.Text = "Other"
        Me.chkCustomCondition.Visible = False
        '
        'txtCustomCondition
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtCustomCondition.Appearance = Appearance13
        Me.txtCustomCondition.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCustomCondition.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomCondition.Location = New System.Drawing.Point(136, 424)
        Me.txtCustomCondition.Name = "txtCustomCondition"
        Me.txtCustomCondition.Size = New System.Drawing.Size(360, 22)
        Me.txtCustomCondition.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtCustomCondition.TabIndex = 8
        Me.txtCustomCondition.Visible = False
        '
        'lblCourtDate
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.lblCourtDate.Appearance = Appearance14
        Me.lblCourtDate.BackColor = System.Drawing.Color.Transparent
        Me.lblCourtDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCourtDate.Location = New System.Drawing.Point(16, 232)
        Me.lblCourtDate.Name = "lblCourtDate"
        Me.lblCourtDate.Size = New System.Drawing.Size(104, 24)
        Me.lblCourtDate.TabIndex = 293
        Me.lblCourtDate.Text = "Court Date:"
        '
        'cmbType
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbType.Appearance = Appearance15
        Me.cmbType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbType.ButtonAppearance = Appearance16
        Me.cmbType.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.Location = New System.Drawing.Point(200, 336)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(320, 22)
        Me.cmbType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbType.TabIndex = 3
        Me.cmbType.Visible = False
        '
        'lblType
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.DimGray
        Me.lblType.Appearance = Appearance17
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(88, 288)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(104, 24)
        Me.lblType.TabIndex = 295
        Me.lblType.Text = "Type:"
        Me.lblType.Visible = False
        '
        'lblAmount
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Me.lblAmount.Appearance = Appearance18
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(16, 256)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(64, 24)
        Me.lblAmount.TabIndex = 296
        Me.lblAmount.Text = "Amount:"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtComment.Appearance = Appearance19
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(152, 336)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(352, 96)
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtComment.TabIndex = 16
        '
        'lblComment
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.lblComment.Appearance = Appearance20
        Me.lblComment.BackColor = System.Drawing.Color.Transparent
        Me.lblComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.Location = New System.Drawing.Point(16, 328)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(72, 24)
        Me.lblComment.TabIndex = 298
        Me.lblComment.Text = "Comment:"
        '
        'txtCaseNumber
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtCaseNumber.Appearance = Appearance21
        Me.txtCaseNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCaseNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseNumber.Location = New System.Drawing.Point(152, 88)
        Me.txtCaseNumber.Name = "txtCaseNumber"
        Me.txtCaseNumber.Size = New System.Drawing.Size(168, 22)
        Me.txtCaseNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtCaseNumber.TabIndex = 1
        '
        'lblCaseNumber
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Me.lblCaseNumber.Appearance = Appearance22
        Me.lblCaseNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblCaseNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaseNumber.Location = New System.Drawing.Point(16, 88)
        Me.lblCaseNumber.Name = "lblCaseNumber"
        Me.lblCaseNumber.Size = New System.Drawing.Size(104, 24)
        Me.lblCaseNumber.TabIndex = 300
        Me.lblCaseNumber.Text = "Court Case #:"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance23.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance23.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.CmdClose.Appearance = Appearance23
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(293, 464)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.TabIndex = 18
        Me.CmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance24.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance24.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        Appearance24.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdSave.Appearance = Appearance24
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(157, 464)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSave.TabIndex = 17
        Me.cmdSave.Text = "Save"
        '
        'cmbContacts
        '
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbContacts.Appearance = Appearance25
        Me.cmbContacts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.SystemColors.Control
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbContacts.ButtonAppearance = Appearance26
        Me.cmbContacts.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbContacts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbContacts.Location = New System.Drawing.Point(136, 376)
        Me.cmbContacts.Name = "cmbContacts"
        Me.cmbContacts.Size = New System.Drawing.Size(320, 22)
        Me.cmbContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbContacts.TabIndex = 2
        Me.cmbContacts.Visible = False
        '
        'UltraLabel2
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance27.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance27
        Me.UltraLabel2.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 328)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel2.TabIndex = 305
        Me.UltraLabel2.Text = "Court Address:"
        Me.UltraLabel2.Visible = False
        '
        'UltraLabel3
        '
        Appearance28.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Appearance28.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraLabel3.Appearance = Appearance28
        Me.UltraLabel3.BackColor = System.Drawing.Color.White
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(16, 328)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(496, 128)
        Me.UltraLabel3.TabIndex = 319
        Me.UltraLabel3.Text = "Bond Conditions:"
        Me.UltraLabel3.Visible = False
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance29.TextHAlign = Infragistics.Win.HAlign.Left
        Me.UltraLabel5.Appearance = Appearance29
        Me.UltraLabel5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(282, 24)
        Me.UltraLabel5.TabIndex = 320
        Me.UltraLabel5.Text = "Cash Bond"
        '
        'lblEditAgency
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(63, 92, 150)
        Appearance30.TextHAlign = Infragistics.Win.HAlign.Center
        Appearance30.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblEditAgency.Appearance = Appearance30
        Me.lblEditAgency.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Me.lblEditAgency.HotTrackAppearance = Appearance31
        Me.lblEditAgency.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblEditAgency.Location = New System.Drawing.Point(480, 59)
        Me.lblEditAgency.Name = "lblEditAgency"
        Me.lblEditAgency.Size = New System.Drawing.Size(56, 16)
        Me.lblEditAgency.TabIndex = 322
        Me.lblEditAgency.Text = "Edit"
        '
        'UltraLabel4
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance32
        Me.UltraLabel4.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 112)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel4.TabIndex = 327
        Me.UltraLabel4.Text = "Warrant #:"
        '
        'txtWarrantNumber
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtWarrantNumber.Appearance = Appearance33
        Me.txtWarrantNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWarrantNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarrantNumber.Location = New System.Drawing.Point(152, 112)
        Me.txtWarrantNumber.Name = "txtWarrantNumber"
        Me.txtWarrantNumber.Size = New System.Drawing.Size(168, 22)
        Me.txtWarrantNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtWarrantNumber.TabIndex = 2
        '
        'UltraLabel1
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance34
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 136)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel1.TabIndex = 329
        Me.UltraLabel1.Text = "Citation #:"
        '
        'txtCitationNumber
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtCitationNumber.Appearance = Appearance35
        Me.txtCitationNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCitationNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCitationNumber.Location = New System.Drawing.Point(152, 136)
        Me.txtCitationNumber.Name = "txtCitationNumber"
        Me.txtCitationNumber.Size = New System.Drawing.Size(168, 22)
        Me.txtCitationNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtCitationNumber.TabIndex = 3
        '
        'UltraLabel6
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance36.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance36
        Me.UltraLabel6.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(16, 160)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(136, 24)
        Me.UltraLabel6.TabIndex = 331
        Me.UltraLabel6.Text = "CR/Agency Arrest #:"
        '
        'txtArrestNumber
        '
        Appearance37.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtArrestNumber.Appearance = Appearance37
        Me.txtArrestNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtArrestNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrestNumber.Location = New System.Drawing.Point(152, 160)
        Me.txtArrestNumber.Name = "txtArrestNumber"
        Me.txtArrestNumber.Size = New System.Drawing.Size(168, 22)
        Me.txtArrestNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtArrestNumber.TabIndex = 4
        '
        'lblChangeAmount
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(63, 92, 150)
        Appearance38.TextHAlign = Infragistics.Win.HAlign.Center
        Appearance38.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblChangeAmount.Appearance = Appearance38
        Me.lblChangeAmount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Me.lblChangeAmount.HotTrackAppearance = Appearance39
        Me.lblChangeAmount.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblChangeAmount.Location = New System.Drawing.Point(264, 256)
        Me.lblChangeAmount.Name = "lblChangeAmount"
        Me.lblChangeAmount.Size = New System.Drawing.Size(104, 16)
        Me.lblChangeAmount.TabIndex = 332
        Me.lblChangeAmount.Text = "Change Amount"
        '
        'chkChargeFee
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.FontData.Name = "Arial"
        Appearance40.FontData.SizeInPoints = 10.0!
        Appearance40.ForeColor = System.Drawing.Color.DimGray
        Me.chkChargeFee.Appearance = Appearance40
        Me.chkChargeFee.BackColor = System.Drawing.Color.Transparent
        Me.chkChargeFee.Location = New System.Drawing.Point(16, 280)
        Me.chkChargeFee.Name = "chkChargeFee"
        Me.chkChargeFee.Size = New System.Drawing.Size(128, 20)
        Me.chkChargeFee.TabIndex = 11
        Me.chkChargeFee.Text = "Charge Fee 1"
        '
        'nmFeeAmount
        '
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance41.ForeColor = System.Drawing.Color.Black
        Appearance41.TextHAlign = Infragistics.Win.HAlign.Right
        Me.nmFeeAmount.Appearance = Appearance41
        Me.nmFeeAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFeeAmount.CurrencyDisplay = True
        Me.nmFeeAmount.DisplayZero = False
        Me.nmFeeAmount.Enabled = False
        Me.nmFeeAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmFeeAmount.ForeColor = System.Drawing.Color.Black
        Me.nmFeeAmount.Location = New System.Drawing.Point(152, 280)
        Me.nmFeeAmount.MaxValue = 1000000.0R
        Me.nmFeeAmount.MinValue = -1000000.0R
        Me.nmFeeAmount.Name = "nmFeeAmount"
        Me.nmFeeAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmFeeAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmFeeAmount.TabIndex = 12
        Me.nmFeeAmount.Text = "$0.00"
        Me.nmFeeAmount.Value = 0L
        '
        'txtCauseNumber
        '
        Appearance42.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtCauseNumber.Appearance = Appearance42
        Me.txtCauseNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCauseNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCauseNumber.Location = New System.Drawing.Point(152, 184)
        Me.txtCauseNumber.Name = "txtCauseNumber"
        Me.txtCauseNumber.Size = New System.Drawing.Size(168, 22)
        Me.txtCauseNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtCauseNumber.TabIndex = 5
        '
        'lblCause
        '
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance43.ForeColor = System.Drawing.Color.DimGray
        Me.lblCause.Appearance = Appearance43
        Me.lblCause.BackColor = System.Drawing.Color.Transparent
        Me.lblCause.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCause.Location = New System.Drawing.Point(16, 184)
        Me.lblCause.Name = "lblCause"
        Me.lblCause.Size = New System.Drawing.Size(104, 24)
        Me.lblCause.TabIndex = 336
        Me.lblCause.Text = "Cause #:"
        '
        'dtCourtDate
        '
        Appearance44.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance44.FontData.Name = "Arial"
        Appearance44.FontData.SizeInPoints = 9.75!
        Me.dtCourtDate.Appearance = Appearance44
        Me.dtCourtDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtCourtDate.EditAs = CType(4, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.dtCourtDate.Location = New System.Drawing.Point(152, 232)
        Me.dtCourtDate.Name = "dtCourtDate"
        Me.dtCourtDate.Size = New System.Drawing.Size(168, 22)
        Me.dtCourtDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtCourtDate.TabIndex = 8
        Me.dtCourtDate.TabStop = False
        Me.dtCourtDate.Text = "//"
        '
        'UltraLabel8
        '
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance45.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance45
        Me.UltraLabel8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(328, 232)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel8.TabIndex = 338
        Me.UltraLabel8.Text = "Court Room:"
        '
        'txtCourtRoom
        '
        Appearance46.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtCourtRoom.Appearance = Appearance46
        Me.txtCourtRoom.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCourtRoom.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourtRoom.Location = New System.Drawing.Point(416, 232)
        Me.txtCourtRoom.MaxLength = 50
        Me.txtCourtRoom.Name = "txtCourtRoom"
        Me.txtCourtRoom.Size = New System.Drawing.Size(88, 22)
        Me.txtCourtRoom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtCourtRoom.TabIndex = 9
        '
        'chkTenPercentDeposit
        '
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.FontData.Name = "Arial"
        Appearance47.FontData.SizeInPoints = 10.0!
        Appearance47.ForeColor = System.Drawing.Color.DimGray
        Me.chkTenPercentDeposit.Appearance = Appearance47
        Me.chkTenPercentDeposit.BackColor = System.Drawing.Color.Transparent
        Me.chkTenPercentDeposit.Location = New System.Drawing.Point(16, 304)
        Me.chkTenPercentDeposit.Name = "chkTenPercentDeposit"
        Me.chkTenPercentDeposit.Size = New System.Drawing.Size(128, 20)
        Me.chkTenPercentDeposit.TabIndex = 15
        Me.chkTenPercentDeposit.Text = "10% Deposit"
        '
        'dtOffenseDate
        '
        Appearance48.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance48.FontData.Name = "Arial"
        Appearance48.FontData.SizeInPoints = 9.75!
        Me.dtOffenseDate.Appearance = Appearance48
        Me.dtOffenseDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtOffenseDate.EditAs = CType(3, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.dtOffenseDate.Location = New System.Drawing.Point(152, 208)
        Me.dtOffenseDate.Name = "dtOffenseDate"
        Me.dtOffenseDate.Size = New System.Drawing.Size(80, 22)
        Me.dtOffenseDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtOffenseDate.TabIndex = 6
        Me.dtOffenseDate.Text = "//"
        '
        'UltraLabel9
        '
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance49.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel9.Appearance = Appearance49
        Me.UltraLabel9.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 208)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel9.TabIndex = 341
        Me.UltraLabel9.Text = "Offense Date:"
        '
        'chkMilitaryTime
        '
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance50.FontData.BoldAsString = "True"
        Appearance50.FontData.Name = "Arial"
        Appearance50.FontData.SizeInPoints = 10.0!
        Appearance50.ForeColor = System.Drawing.Color.DimGray
        Me.chkMilitaryTime.Appearance = Appearance50
        Me.chkMilitaryTime.BackColor = System.Drawing.Color.Transparent
        Me.chkMilitaryTime.Location = New System.Drawing.Point(330, 208)
        Me.chkMilitaryTime.Name = "chkMilitaryTime"
        Me.chkMilitaryTime.Size = New System.Drawing.Size(134, 20)
        Me.chkMilitaryTime.TabIndex = 7
        Me.chkMilitaryTime.Text = "Use 24 hour time"
        '
        'dtCourtTimeMilitary
        '
        Me.dtCourtTimeMilitary.AllowMonthPopup = False
        Appearance51.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance51.FontData.Name = "Arial"
        Appearance51.FontData.SizeInPoints = 9.75!
        Me.dtCourtTimeMilitary.Appearance = Appearance51
        Me.dtCourtTimeMilitary.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtCourtTimeMilitary.Format = "MM/dd/yyyy HH:mm"
        Me.dtCourtTimeMilitary.Location = New System.Drawing.Point(152, 232)
        Me.dtCourtTimeMilitary.Name = "dtCourtTimeMilitary"
        Me.dtCourtTimeMilitary.NonAutoSizeHeight = 32
        Me.dtCourtTimeMilitary.NullDateLabel = ""
        Me.dtCourtTimeMilitary.Size = New System.Drawing.Size(168, 21)
        Me.dtCourtTimeMilitary.TabIndex = 8
        Me.dtCourtTimeMilitary.TabStop = False
        '
        'nmSecondaryFeeAmount
        '
        Appearance52.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance52.ForeColor = System.Drawing.Color.Black
        Appearance52.TextHAlign = Infragistics.Win.HAlign.Right
        Me.nmSecondaryFeeAmount.Appearance = Appearance52
        Me.nmSecondaryFeeAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmSecondaryFeeAmount.CurrencyDisplay = True
        Me.nmSecondaryFeeAmount.DisplayZero = False
        Me.nmSecondaryFeeAmount.Enabled = False
        Me.nmSecondaryFeeAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmSecondaryFeeAmount.ForeColor = System.Drawing.Color.Black
        Me.nmSecondaryFeeAmount.Location = New System.Drawing.Point(400, 280)
        Me.nmSecondaryFeeAmount.MaxValue = 1000000.0R
        Me.nmSecondaryFeeAmount.MinValue = -1000000.0R
        Me.nmSecondaryFeeAmount.Name = "nmSecondaryFeeAmount"
        Me.nmSecondaryFeeAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmSecondaryFeeAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmSecondaryFeeAmount.TabIndex = 14
        Me.nmSecondaryFeeAmount.Text = "$0.00"
        Me.nmSecondaryFeeAmount.Value = 0L
        '
        'chkSecondaryFee
        '
        Appearance53.BackColor = System.Drawing.Color.White
        Appearance53.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance53.FontData.BoldAsString = "True"
        Appearance53.FontData.Name = "Arial"
        Appearance53.FontData.SizeInPoints = 10.0!
        Appearance53.ForeColor = System.Drawing.Color.DimGray
        Me.chkSecondaryFee.Appearance = Appearance53
        Me.chkSecondaryFee.BackColor = System.Drawing.Color.Transparent
        Me.chkSecondaryFee.Location = New System.Drawing.Point(264, 280)
        Me.chkSecondaryFee.Name = "chkSecondaryFee"
        Me.chkSecondaryFee.Size = New System.Drawing.Size(128, 20)
        Me.chkSecondaryFee.TabIndex = 13
        Me.chkSecondaryFee.Text = "Charge Fee 2"
        '
        'frmBondEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(546, 510)
        Me.Controls.Add(Me.nmSecondaryFeeAmount)
        Me.Controls.Add(Me.chkSecondaryFee)
        Me.Controls.Add(Me.dtCourtTimeMilitary)
        Me.Controls.Add(Me.chkMilitaryTime)
        Me.Controls.Add(Me.chkTenPercentDeposit)
        Me.Controls.Add(Me.dtOffenseDate)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.txtCourtRoom)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.dtCourtDate)
        Me.Controls.Add(Me.txtCauseNumber)
        Me.Controls.Add(Me.lblCause)
        Me.Controls.Add(Me.nmFeeAmount)
        Me.Controls.Add(Me.chkChargeFee)
        Me.Controls.Add(Me.lblChangeAmount)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.txtArrestNumber)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.txtCitationNumber)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.txtWarrantNumber)
        Me.Controls.Add(Me.lblEditAgency)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cmbContacts)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtCaseNumber)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.lblCourtDate)
        Me.Controls.Add(Me.txtCustomCondition)
        Me.Controls.Add(Me.chkCustomCondition)
        Me.Controls.Add(Me.chkCondition3)
        Me.Controls.Add(Me.chkCondition2)
        Me.Controls.Add(Me.chkCondition1)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.lblResident)
        Me.Controls.Add(Me.afCounty)
        Me.Controls.Add(Me.afResident)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.lblCaseNumber)
        Me.Controls.Add(Me.lblBackGround)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBondEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bond"
        CType(Me.afResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomCondition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWarrantNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCitationNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArrestNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCauseNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCourtRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCourtTimeMilitary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSecondaryFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents afResident As ucAccountFind
    Friend WithEvents afCounty As ucAccountFind
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents chkCondition1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCondition2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCondition3 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCustomCondition As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblCourtDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCounty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCaseNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCustomCondition As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCaseNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbContacts As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents timStartup As System.Windows.Forms.Timer
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEditAgency As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtWarrantNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCitationNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtArrestNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblChangeAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkChargeFee As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtCauseNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents dtCourtDate As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCourtRoom As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkTenPercentDeposit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtOffenseDate As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents lblCause As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkMilitaryTime As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtCourtTimeMilitary As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents nmSecondaryFeeAmount As ucIntegerEdit
    Friend WithEvents chkSecondaryFee As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    Friend WithEvents nmFeeAmount As ucIntegerEdit
End Class
