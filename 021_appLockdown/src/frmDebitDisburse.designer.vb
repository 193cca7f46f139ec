<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebitDisburse
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDebitDisburse))
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim FinancialEntity1 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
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
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UcInmateFindDropdown1 = New ucAccountFind()
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.CmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblInmateID = New Infragistics.Win.Misc.UltraLabel()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblBankAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.UcInmateStatus1 = New ucInmateStatus()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New ucIntegerEdit()
        Me.lblCardReleaseInformation = New Infragistics.Win.Misc.UltraLabel()
        Me.chkWindowReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdContacts = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblDisburseTo = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbContactSelect = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.txtSocialSecurity = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.lblSocialSecurity = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcInmateFindDropdown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelButtons.SuspendLayout()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWindowReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbContactSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbBankAccount
        '
        Me.cmbBankAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance1
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBankAccount.ButtonAppearance = Appearance2
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(440, 10)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 277
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbBankAccount.Visible = False
        '
        'UcInmateFindDropdown1
        '
        Me.UcInmateFindDropdown1.AllowAllIDSearches = True
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcInmateFindDropdown1.Appearance = Appearance3
        Me.UcInmateFindDropdown1.AutoSelectNextControl = True
        Me.UcInmateFindDropdown1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcInmateFindDropdown1.ButtonAppearance = Appearance4
        Me.UcInmateFindDropdown1.ContextMenuDisabled = False
        Me.UcInmateFindDropdown1.DisplayInactive = False
        Me.UcInmateFindDropdown1.DisplayMerged = False
        Me.UcInmateFindDropdown1.ExcludeGiftCardFund = False
        Me.UcInmateFindDropdown1.ExcludeMergedAccounts = False
        Me.UcInmateFindDropdown1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcInmateFindDropdown1.FuzzySearch = False
        Me.UcInmateFindDropdown1.Location = New System.Drawing.Point(104, 10)
        Me.UcInmateFindDropdown1.Name = "UcInmateFindDropdown1"
        Me.UcInmateFindDropdown1.ShowBondSiteFunds = False
        Me.UcInmateFindDropdown1.ShowBondsmen = False
        Me.UcInmateFindDropdown1.ShowDebitFunds = False
        Me.UcInmateFindDropdown1.ShowEmployers = False
        Me.UcInmateFindDropdown1.ShowFullMenu = True
        Me.UcInmateFindDropdown1.ShowResidents = True
        Me.UcInmateFindDropdown1.ShowSiteFunds = True
        Me.UcInmateFindDropdown1.Size = New System.Drawing.Size(304, 22)
        Me.UcInmateFindDropdown1.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.UcInmateFindDropdown1.TabIndex = 271
        Me.UcInmateFindDropdown1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panelButtons
        '
        Me.panelButtons.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.panelButtons.BackColor = System.Drawing.Color.Transparent
        Me.panelButtons.Controls.Add(Me.CmdCancel)
        Me.panelButtons.Controls.Add(Me.cmdSave)
        Me.panelButtons.Controls.Add(Me.UltraLabel2)
        Me.panelButtons.Location = New System.Drawing.Point(76, 262)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(560, 48)
        Me.panelButtons.TabIndex = 274
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = My.Resources.delete24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdCancel.Appearance = Appearance5
        Me.CmdCancel.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CmdCancel.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdCancel.Location = New System.Drawing.Point(352, 3)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(96, 40)
        Me.CmdCancel.TabIndex = 4
        Me.CmdCancel.Text = "Cancel"
        Me.CmdCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.check24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance6
        Me.cmdSave.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(88, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(560, 48)
        Me.UltraLabel2.TabIndex = 4
        '
        'lblInmateID
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.TextVAlignAsString = "Middle"
        Me.lblInmateID.Appearance = Appearance8
        Me.lblInmateID.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.lblInmateID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInmateID.Location = New System.Drawing.Point(16, 11)
        Me.lblInmateID.Name = "lblInmateID"
        Me.lblInmateID.Size = New System.Drawing.Size(88, 23)
        Me.lblInmateID.TabIndex = 273
        Me.lblInmateID.Text = "Account:"
        '
        'picSearch
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picSearch.Appearance = Appearance9
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = CType(resources.GetObject("picSearch.Image"), Object)
        Me.picSearch.Location = New System.Drawing.Point(410, 15)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 279
        '
        'lblBankAccount
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance10.TextHAlignAsString = "Right"
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblBankAccount.Appearance = Appearance10
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblBankAccount.HotTrackAppearance = Appearance11
        Me.lblBankAccount.Location = New System.Drawing.Point(456, 8)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(176, 24)
        Me.lblBankAccount.TabIndex = 278
        Me.lblBankAccount.Text = "Bank Account"
        Me.lblBankAccount.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblBankAccount.Visible = False
        '
        'UcInmateStatus1
        '
        Me.UcInmateStatus1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcInmateStatus1.DisplayLocation = True
        Me.UcInmateStatus1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FinancialEntity1.AllowedUserId = 0
        FinancialEntity1.AllowMedSavingsBillCollect = False
        FinancialEntity1.AllowNegativeBalance = False
        FinancialEntity1.AllowNegativeCashDisbursements = False
        FinancialEntity1.AssignedUserID = 0
        FinancialEntity1.AutoTransactionDebtWriteOff = False
        FinancialEntity1.AvgBalancePayrollCollection = False
        FinancialEntity1.BillingCode = ""
        FinancialEntity1.Birthday = New Date(1800, 1, 1, 0, 0, 0, 0)
        FinancialEntity1.BookInDate = New Date(2017, 9, 29, 13, 41, 42, 334)
        FinancialEntity1.BookingID = "0"
        FinancialEntity1.CashOnlySales = False
        FinancialEntity1.CheckPayTo = ""
        FinancialEntity1.CollectInitialPercentBill = False
        FinancialEntity1.CollectionThresholdAmount = 0
        FinancialEntity1.CollectOnlyWhileClosed = False
        FinancialEntity1.CollectOnRelease = True
        FinancialEntity1.CollectPercent = 100
        FinancialEntity1.CollectPercentInitial = 100
        FinancialEntity1.CollectPriority = 1
        FinancialEntity1.CollectSalesTax = False
        FinancialEntity1.Comment = ""
        FinancialEntity1.CustomerID = 0
        FinancialEntity1.DateClosed = New Date(2017, 9, 29, 13, 41, 42, 328)
        FinancialEntity1.DateOpened = New Date(2017, 9, 29, 13, 41, 42, 328)
        FinancialEntity1.DBSaveReload = True
        FinancialEntity1.DebtWriteOffDays = 0
        FinancialEntity1.District = ""
        FinancialEntity1.DOCNumber = ""
        FinancialEntity1.DriversLicense = ""
        FinancialEntity1.EMType = ""
        FinancialEntity1.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident
        FinancialEntity1.EthnicCode = libLockdown.FinancialEntity.EthnicGroupEnum.Unspecified
        FinancialEntity1.EthnicCodeInt = 0
        FinancialEntity1.FederalID = ""
        FinancialEntity1.FirstName = ""
        FinancialEntity1.Gender = "M"
        FinancialEntity1.GUIDRef = New System.Guid("1a6a2661-75e7-4901-9e15-53ceca93bf70")
        FinancialEntity1.HeldForAgency = ""
        FinancialEntity1.IgnoreNSFCheckDisburse = False
        FinancialEntity1.IndividualBondSweepChecks = False
        FinancialEntity1.InitialCollectionAvgDays = 1
        FinancialEntity1.InventoryID = 0
        FinancialEntity1.IsActive = True
        FinancialEntity1.IsBondFund = False
        FinancialEntity1.IsLANDAVELActive = False
        FinancialEntity1.Jurisdiction = ""
        FinancialEntity1.LastName = ""
        FinancialEntity1.Location1 = ""
        FinancialEntity1.Location2 = ""
        FinancialEntity1.Location3 = ""
        FinancialEntity1.Location4 = ""
        FinancialEntity1.MergeEntityID = CType(0, Long)
        FinancialEntity1.MiddleName = ""
        FinancialEntity1.MinDiscretionaryBalance = 0
        FinancialEntity1.MinimumShippingBalance = CType(0, Long)
        FinancialEntity1.Name = ","
        FinancialEntity1.NegativePIN = 0
        FinancialEntity1.OldDebtWriteOffEnabled = True
        FinancialEntity1.OPUSID = ""
        FinancialEntity1.PayrollCollectionPercent = 100
        FinancialEntity1.PerDiemCustomerID = 0
        FinancialEntity1.PhoneOrderID = ""
        FinancialEntity1.PhonePassword = 0
        FinancialEntity1.PhotoFile = ""
        FinancialEntity1.PrimaryBankAccountID = 0
        FinancialEntity1.PrimarySavingsBankAccountID = 0
        FinancialEntity1.PrivilegeLevel = CType(5, Long)
        FinancialEntity1.Race = ""
        FinancialEntity1.ReleaseDisposition = ""
        FinancialEntity1.ResidentIDString = "0"
        FinancialEntity1.ResidentSubGroup = libLockdown.FinancialEntity.ResidentSubGroups.None
        FinancialEntity1.SalesTaxInPrice = False
        FinancialEntity1.SalesTaxPercent = 0R
        FinancialEntity1.SalesTaxRate = 0
        FinancialEntity1.SavingsEnabled = False
        FinancialEntity1.ScheduledReleaseDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        FinancialEntity1.SocialSecurityID = ""
        FinancialEntity1.SurName = ""
        FinancialEntity1.Tax2CollectionFundID = 0
        FinancialEntity1.Tax3CollectionFundID = 0
        FinancialEntity1.Tax4CollectionFundID = 0
        FinancialEntity1.TaxCollectionFundID = 0
        FinancialEntity1.WriteOffReleaseDebt = False
        Me.UcInmateStatus1.Inmate = FinancialEntity1
        Me.UcInmateStatus1.Location = New System.Drawing.Point(0, 318)
        Me.UcInmateStatus1.Name = "UcInmateStatus1"
        Me.UcInmateStatus1.Size = New System.Drawing.Size(704, 120)
        Me.UcInmateStatus1.TabIndex = 272
        Me.UcInmateStatus1.TabStop = False
        '
        'UltraLabel1
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance12
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(704, 437)
        Me.UltraLabel1.TabIndex = 275
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance13
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(120, 160)
        Me.txtComment.MaxLength = 1000
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Nullable = False
        Me.txtComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(528, 72)
        Me.txtComment.TabIndex = 2
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblComment
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.lblComment.Appearance = Appearance14
        Me.lblComment.BackColorInternal = System.Drawing.Color.White
        Me.lblComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.Location = New System.Drawing.Point(32, 160)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(88, 21)
        Me.lblComment.TabIndex = 282
        Me.lblComment.Text = "Comments:"
        '
        'lblAmount
        '
        Me.lblAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance15.TextHAlignAsString = "Center"
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblAmount.Appearance = Appearance15
        Me.lblAmount.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(512, 40)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(80, 24)
        Me.lblAmount.TabIndex = 285
        Me.lblAmount.Text = "Amount:"
        '
        'nmAmount
        '
        Me.nmAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance16.ForeColor = System.Drawing.Color.Black
        Appearance16.TextHAlignAsString = "Right"
        Me.nmAmount.Appearance = Appearance16
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = False
        Me.nmAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount.ForeColor = System.Drawing.Color.Black
        Me.nmAmount.Location = New System.Drawing.Point(592, 40)
        Me.nmAmount.MaxValue = 1000000.0R
        Me.nmAmount.MinValue = 0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(64, 22)
        Me.nmAmount.TabIndex = 1
        Me.nmAmount.Text = "$0.00"
        Me.nmAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount.Value = CType(0, Long)
        '
        'lblCardReleaseInformation
        '
        Me.lblCardReleaseInformation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance17.TextHAlignAsString = "Center"
        Appearance17.TextVAlignAsString = "Middle"
        Me.lblCardReleaseInformation.Appearance = Appearance17
        Me.lblCardReleaseInformation.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblCardReleaseInformation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardReleaseInformation.Location = New System.Drawing.Point(192, 96)
        Me.lblCardReleaseInformation.Name = "lblCardReleaseInformation"
        Me.lblCardReleaseInformation.Size = New System.Drawing.Size(368, 48)
        Me.lblCardReleaseInformation.TabIndex = 286
        Me.lblCardReleaseInformation.Text = "Please Enter an Amount and a comment, then click 'Swipe'."
        '
        'chkWindowReceipt
        '
        Me.chkWindowReceipt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 8.0!
        Me.chkWindowReceipt.Appearance = Appearance18
        Me.chkWindowReceipt.BackColor = System.Drawing.Color.White
        Me.chkWindowReceipt.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWindowReceipt.Location = New System.Drawing.Point(584, 136)
        Me.chkWindowReceipt.Name = "chkWindowReceipt"
        Me.chkWindowReceipt.Size = New System.Drawing.Size(64, 24)
        Me.chkWindowReceipt.TabIndex = 287
        Me.chkWindowReceipt.TabStop = False
        Me.chkWindowReceipt.Text = "Window Receipt"
        Me.chkWindowReceipt.Visible = False
        '
        'cmdContacts
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.cmdContacts.Appearance = Appearance19
        Me.cmdContacts.BorderShadowColor = System.Drawing.Color.Empty
        Me.cmdContacts.Image = CType(resources.GetObject("cmdContacts.Image"), Object)
        Me.cmdContacts.Location = New System.Drawing.Point(410, 43)
        Me.cmdContacts.Name = "cmdContacts"
        Me.cmdContacts.Size = New System.Drawing.Size(16, 16)
        Me.cmdContacts.TabIndex = 307
        '
        'lblDisburseTo
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance20.TextVAlignAsString = "Middle"
        Me.lblDisburseTo.Appearance = Appearance20
        Me.lblDisburseTo.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.lblDisburseTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisburseTo.Location = New System.Drawing.Point(16, 40)
        Me.lblDisburseTo.Name = "lblDisburseTo"
        Me.lblDisburseTo.Size = New System.Drawing.Size(88, 23)
        Me.lblDisburseTo.TabIndex = 308
        Me.lblDisburseTo.Text = "Disburse To:"
        '
        'cmbContactSelect
        '
        Me.cmbContactSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbContactSelect.Appearance = Appearance21
        Me.cmbContactSelect.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbContactSelect.ButtonAppearance = Appearance22
        Me.cmbContactSelect.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbContactSelect.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbContactSelect.Location = New System.Drawing.Point(104, 40)
        Me.cmbContactSelect.Name = "cmbContactSelect"
        Me.cmbContactSelect.Size = New System.Drawing.Size(304, 22)
        Me.cmbContactSelect.TabIndex = 309
        Me.cmbContactSelect.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSocialSecurity
        '
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSocialSecurity.Appearance = Appearance23
        Me.txtSocialSecurity.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSocialSecurity.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.txtSocialSecurity.InputMask = "###-##-####"
        Me.txtSocialSecurity.Location = New System.Drawing.Point(104, 70)
        Me.txtSocialSecurity.Name = "txtSocialSecurity"
        Me.txtSocialSecurity.NonAutoSizeHeight = 20
        Me.txtSocialSecurity.Size = New System.Drawing.Size(100, 20)
        Me.txtSocialSecurity.TabIndex = 310
        Me.txtSocialSecurity.Text = "--"
        Me.txtSocialSecurity.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSocialSecurity
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance24.TextVAlignAsString = "Middle"
        Me.lblSocialSecurity.Appearance = Appearance24
        Me.lblSocialSecurity.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.lblSocialSecurity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSocialSecurity.Location = New System.Drawing.Point(16, 70)
        Me.lblSocialSecurity.Name = "lblSocialSecurity"
        Me.lblSocialSecurity.Size = New System.Drawing.Size(88, 23)
        Me.lblSocialSecurity.TabIndex = 311
        Me.lblSocialSecurity.Text = "SSN:"
        '
        'frmDebitDisburse
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(704, 437)
        Me.Controls.Add(Me.lblSocialSecurity)
        Me.Controls.Add(Me.txtSocialSecurity)
        Me.Controls.Add(Me.cmbContactSelect)
        Me.Controls.Add(Me.lblDisburseTo)
        Me.Controls.Add(Me.cmdContacts)
        Me.Controls.Add(Me.chkWindowReceipt)
        Me.Controls.Add(Me.lblCardReleaseInformation)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.UcInmateFindDropdown1)
        Me.Controls.Add(Me.panelButtons)
        Me.Controls.Add(Me.lblInmateID)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Controls.Add(Me.UcInmateStatus1)
        Me.Controls.Add(Me.cmbBankAccount)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "frmDebitDisburse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Debit Disburse"
        Me.TopMost = True
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcInmateFindDropdown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelButtons.ResumeLayout(False)
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWindowReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbContactSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UcInmateFindDropdown1 As ucAccountFind
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInmateID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblBankAccount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcInmateStatus1 As ucInmateStatus
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents lblCardReleaseInformation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkWindowReceipt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdContacts As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmbContactSelect As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtSocialSecurity As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents lblDisburseTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSocialSecurity As Infragistics.Win.Misc.UltraLabel
End Class
