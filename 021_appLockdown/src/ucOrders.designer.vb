<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOrders
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim FinancialEntity1 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductOrderCode")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Quantity")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductShortDescription")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplaySalePrice")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplaySaleSubtotal")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ProductOrderCode")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Quantity")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ProductShortDescription")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DisplaySalePrice")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DisplaySaleSubtotal")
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
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UcInmateStatus1 = New appLockdown.ucInmateStatus()
        Me.UltraGrid1 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.nmCode = New appLockdown.ucIntegerEdit()
        Me.nmQty = New appLockdown.ucIntegerEdit()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOrderTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPickInmate = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSubtotal = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTaxes = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTotal = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOrderSelect = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInvoices = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.lblLimitDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLimitAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.lblItems = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLines = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = Global.appLockdown.My.Resources.Resources.help2_24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance1
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(496, 368)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 171
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(624, 368)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = Global.appLockdown.My.Resources.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(240, 368)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        FinancialEntity1.BookInDate = New Date(2017, 10, 3, 13, 33, 42, 652)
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
        FinancialEntity1.DateClosed = New Date(2017, 10, 3, 13, 33, 42, 639)
        FinancialEntity1.DateOpened = New Date(2017, 10, 3, 13, 33, 42, 639)
        FinancialEntity1.DBSaveReload = True
        FinancialEntity1.DebtWriteOffDays = 0
        FinancialEntity1.District = ""
        FinancialEntity1.DOCNumber = ""
        FinancialEntity1.DriversLicense = ""
        FinancialEntity1.EMType = ""
        FinancialEntity1.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Unspecified
        FinancialEntity1.EthnicCode = libLockdown.FinancialEntity.EthnicGroupEnum.Unspecified
        FinancialEntity1.EthnicCodeInt = 0
        FinancialEntity1.FederalID = ""
        FinancialEntity1.FirstName = ""
        FinancialEntity1.Gender = "M"
        FinancialEntity1.GUIDRef = New System.Guid("2b6844ec-0766-41cc-954c-79a37aa5ac29")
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
        FinancialEntity1.Name = ""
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
        Me.UcInmateStatus1.Location = New System.Drawing.Point(184, 424)
        Me.UcInmateStatus1.Name = "UcInmateStatus1"
        Me.UcInmateStatus1.Size = New System.Drawing.Size(568, 96)
        Me.UcInmateStatus1.TabIndex = 172
        '
        'UltraGrid1
        '
        Me.UltraGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGrid1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraGrid1.DataSource = Me.UltraDataSource1
        Me.UltraGrid1.DisplayLayout.AddNewBox.Prompt = "Add "
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Me.UltraGrid1.DisplayLayout.Appearance = Appearance4
        Me.UltraGrid1.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance5.TextHAlignAsString = "Center"
        UltraGridColumn1.CellAppearance = Appearance5
        UltraGridColumn1.Format = "####"
        Appearance6.TextHAlignAsString = "Center"
        UltraGridColumn1.Header.Appearance = Appearance6
        UltraGridColumn1.Header.Caption = "Code"
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.MaskInput = "####"
        UltraGridColumn1.TabStop = False
        UltraGridColumn1.Width = 55
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance7.TextHAlignAsString = "Right"
        UltraGridColumn2.CellAppearance = Appearance7
        UltraGridColumn2.Format = "##"
        Appearance8.TextHAlignAsString = "Center"
        UltraGridColumn2.Header.Appearance = Appearance8
        UltraGridColumn2.Header.Caption = "Qty"
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MaskInput = "##"
        UltraGridColumn2.TabStop = False
        UltraGridColumn2.Width = 39
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance9.TextHAlignAsString = "Left"
        UltraGridColumn3.CellAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Center"
        UltraGridColumn3.Header.Appearance = Appearance10
        UltraGridColumn3.Header.Caption = "Product"
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.TabStop = False
        UltraGridColumn3.Width = 244
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance11.TextHAlignAsString = "Right"
        UltraGridColumn4.CellAppearance = Appearance11
        UltraGridColumn4.Format = "$ ######.00"
        Appearance12.TextHAlignAsString = "Center"
        UltraGridColumn4.Header.Appearance = Appearance12
        UltraGridColumn4.Header.Caption = "Price"
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.TabStop = False
        UltraGridColumn4.Width = 66
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance13.TextHAlignAsString = "Right"
        UltraGridColumn5.CellAppearance = Appearance13
        UltraGridColumn5.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.PlainText
        UltraGridColumn5.Format = "$ ######.00"
        Appearance14.TextHAlignAsString = "Center"
        UltraGridColumn5.Header.Appearance = Appearance14
        UltraGridColumn5.Header.Caption = "Subtotal"
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.TabStop = False
        UltraGridColumn5.Width = 76
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        UltraGridBand1.GroupHeadersVisible = False
        Me.UltraGrid1.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.UltraGrid1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraGrid1.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.UltraGrid1.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid1.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid1.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.AllowGroupBy = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.AllowGroupMoving = Infragistics.Win.UltraWinGrid.AllowGroupMoving.NotAllowed
        Me.UltraGrid1.DisplayLayout.Override.AllowGroupSwapping = Infragistics.Win.UltraWinGrid.AllowGroupSwapping.NotAllowed
        Me.UltraGrid1.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid1.DisplayLayout.Override.CardAreaAppearance = Appearance15
        Me.UltraGrid1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.UltraGrid1.DisplayLayout.Override.CellPadding = 3
        Appearance16.Image = 0
        Me.UltraGrid1.DisplayLayout.Override.FixedHeaderAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ForeColor = System.Drawing.Color.White
        Appearance17.TextHAlignAsString = "Left"
        Me.UltraGrid1.DisplayLayout.Override.HeaderAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BorderColor = System.Drawing.Color.LightGray
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 10.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance18.TextVAlignAsString = "Middle"
        Me.UltraGrid1.DisplayLayout.Override.RowAppearance = Appearance18
        Me.UltraGrid1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance19.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance19.BorderColor = System.Drawing.Color.Black
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        Me.UltraGrid1.DisplayLayout.Override.SelectedRowAppearance = Appearance19
        Me.UltraGrid1.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid1.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid1.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.UltraGrid1.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Me.UltraGrid1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGrid1.Location = New System.Drawing.Point(240, 64)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.Size = New System.Drawing.Size(480, 280)
        Me.UltraGrid1.TabIndex = 182
        Me.UltraGrid1.TabStop = False
        Me.UltraGrid1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraDataSource1
        '
        Me.UltraDataSource1.Band.AllowAdd = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraDataSource1.Band.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraDataColumn1.DataType = GetType(Short)
        UltraDataColumn1.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn2.DataType = GetType(Integer)
        UltraDataColumn2.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn3.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn4.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn5.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDataSource1.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5})
        Me.UltraDataSource1.Band.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        '
        'nmCode
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance20.ForeColor = System.Drawing.Color.Black
        Appearance20.TextHAlignAsString = "Center"
        Me.nmCode.Appearance = Appearance20
        Me.nmCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmCode.CurrencyDisplay = False
        Me.nmCode.DisplayZero = False
        Me.nmCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmCode.ForeColor = System.Drawing.Color.Black
        Me.nmCode.Location = New System.Drawing.Point(12, 120)
        Me.nmCode.MaxValue = 999999999999.0R
        Me.nmCode.MinValue = 0R
        Me.nmCode.Name = "nmCode"
        Me.nmCode.Size = New System.Drawing.Size(80, 22)
        Me.nmCode.TabIndex = 0
        Me.nmCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmCode.Value = CType(0, Long)
        '
        'nmQty
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance21.ForeColor = System.Drawing.Color.Black
        Appearance21.TextHAlignAsString = "Center"
        Me.nmQty.Appearance = Appearance21
        Me.nmQty.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmQty.CurrencyDisplay = False
        Me.nmQty.DisplayZero = False
        Me.nmQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmQty.ForeColor = System.Drawing.Color.Black
        Me.nmQty.Location = New System.Drawing.Point(92, 120)
        Me.nmQty.MaxValue = 99.0R
        Me.nmQty.MinValue = 0R
        Me.nmQty.Name = "nmQty"
        Me.nmQty.Size = New System.Drawing.Size(80, 22)
        Me.nmQty.TabIndex = 1
        Me.nmQty.TabStop = False
        Me.nmQty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmQty.Value = CType(0, Long)
        '
        'UltraLabel2
        '
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.ForeColor = System.Drawing.Color.White
        Appearance22.TextHAlignAsString = "Center"
        Me.UltraLabel2.Appearance = Appearance22
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(20, 144)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel2.TabIndex = 188
        Me.UltraLabel2.Text = "Code"
        '
        'UltraLabel3
        '
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.ForeColor = System.Drawing.Color.White
        Appearance23.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance23
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(92, 144)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel3.TabIndex = 189
        Me.UltraLabel3.Text = "Qty"
        '
        'UltraLabel1
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance24
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(752, 520)
        Me.UltraLabel1.TabIndex = 168
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance25
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(184, 520)
        Me.UltraLabel4.TabIndex = 190
        '
        'lblOrderTitle
        '
        Me.lblOrderTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance26.TextHAlignAsString = "Center"
        Me.lblOrderTitle.Appearance = Appearance26
        Me.lblOrderTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrderTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderTitle.Location = New System.Drawing.Point(384, 24)
        Me.lblOrderTitle.Name = "lblOrderTitle"
        Me.lblOrderTitle.Size = New System.Drawing.Size(192, 24)
        Me.lblOrderTitle.TabIndex = 192
        Me.lblOrderTitle.Text = "Current Order"
        '
        'lblPickInmate
        '
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.TextHAlignAsString = "Center"
        Me.lblPickInmate.Appearance = Appearance27
        Me.lblPickInmate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPickInmate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPickInmate.Location = New System.Drawing.Point(8, 88)
        Me.lblPickInmate.Name = "lblPickInmate"
        Me.lblPickInmate.Size = New System.Drawing.Size(168, 24)
        Me.lblPickInmate.TabIndex = 191
        Me.lblPickInmate.Text = "Add Items to Order"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.White
        Me.UltraLabel6.Appearance = Appearance28
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 400)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel6.TabIndex = 193
        Me.UltraLabel6.Text = "Subtotal:"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.ForeColor = System.Drawing.Color.White
        Me.UltraLabel7.Appearance = Appearance29
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(8, 424)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel7.TabIndex = 194
        Me.UltraLabel7.Text = "Taxes:"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.ForeColor = System.Drawing.Color.White
        Me.UltraLabel8.Appearance = Appearance30
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 456)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel8.TabIndex = 195
        Me.UltraLabel8.Text = "Total:"
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.ForeColor = System.Drawing.Color.White
        Appearance31.TextHAlignAsString = "Right"
        Me.lblSubtotal.Appearance = Appearance31
        Me.lblSubtotal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSubtotal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtotal.Location = New System.Drawing.Point(96, 400)
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Size = New System.Drawing.Size(80, 24)
        Me.lblSubtotal.TabIndex = 196
        Me.lblSubtotal.Text = "$ 0.00"
        '
        'lblTaxes
        '
        Me.lblTaxes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.ForeColor = System.Drawing.Color.White
        Appearance32.TextHAlignAsString = "Right"
        Me.lblTaxes.Appearance = Appearance32
        Me.lblTaxes.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTaxes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxes.Location = New System.Drawing.Point(96, 424)
        Me.lblTaxes.Name = "lblTaxes"
        Me.lblTaxes.Size = New System.Drawing.Size(80, 24)
        Me.lblTaxes.TabIndex = 197
        Me.lblTaxes.Text = "$ 0.00"
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance33.ForeColor = System.Drawing.Color.White
        Appearance33.TextHAlignAsString = "Right"
        Me.lblTotal.Appearance = Appearance33
        Me.lblTotal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(96, 456)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(80, 24)
        Me.lblTotal.TabIndex = 198
        Me.lblTotal.Text = "$ 0.00"
        '
        'UltraLabel12
        '
        Me.UltraLabel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance34.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance34.BorderColor = System.Drawing.Color.White
        Appearance34.ForeColor = System.Drawing.Color.White
        Me.UltraLabel12.Appearance = Appearance34
        Me.UltraLabel12.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel12.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel12.Location = New System.Drawing.Point(8, 448)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(170, 1)
        Me.UltraLabel12.TabIndex = 199
        '
        'lblOrderSelect
        '
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.ForeColor = System.Drawing.Color.White
        Appearance35.TextHAlignAsString = "Center"
        Me.lblOrderSelect.Appearance = Appearance35
        Me.lblOrderSelect.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrderSelect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderSelect.Location = New System.Drawing.Point(8, 24)
        Me.lblOrderSelect.Name = "lblOrderSelect"
        Me.lblOrderSelect.Size = New System.Drawing.Size(160, 24)
        Me.lblOrderSelect.TabIndex = 200
        Me.lblOrderSelect.Text = "Order to Credit"
        Me.lblOrderSelect.Visible = False
        '
        'cmbInvoices
        '
        Appearance36.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInvoices.Appearance = Appearance36
        Me.cmbInvoices.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.SystemColors.Control
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInvoices.ButtonAppearance = Appearance37
        Me.cmbInvoices.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbInvoices.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInvoices.Location = New System.Drawing.Point(8, 56)
        Me.cmbInvoices.Name = "cmbInvoices"
        Me.cmbInvoices.Size = New System.Drawing.Size(168, 22)
        Me.cmbInvoices.TabIndex = 201
        Me.cmbInvoices.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbInvoices.Visible = False
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.cmdDelete)
        Me.Fill_Panel.Controls.Add(Me.lblLimitDescription)
        Me.Fill_Panel.Controls.Add(Me.lblLimitAmount)
        Me.Fill_Panel.Controls.Add(Me.lblItems)
        Me.Fill_Panel.Controls.Add(Me.lblLines)
        Me.Fill_Panel.Controls.Add(Me.cmbInvoices)
        Me.Fill_Panel.Controls.Add(Me.lblOrderSelect)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel12)
        Me.Fill_Panel.Controls.Add(Me.lblTotal)
        Me.Fill_Panel.Controls.Add(Me.lblTaxes)
        Me.Fill_Panel.Controls.Add(Me.lblSubtotal)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.Fill_Panel.Controls.Add(Me.lblOrderTitle)
        Me.Fill_Panel.Controls.Add(Me.lblPickInmate)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.nmQty)
        Me.Fill_Panel.Controls.Add(Me.nmCode)
        Me.Fill_Panel.Controls.Add(Me.UltraGrid1)
        Me.Fill_Panel.Controls.Add(Me.UcInmateStatus1)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdSave)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(752, 520)
        Me.Fill_Panel.TabIndex = 202
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance38.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance38.Image = Global.appLockdown.My.Resources.Resources.forbidden24
        Appearance38.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdDelete.Appearance = Appearance38
        Me.cmdDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDelete.Location = New System.Drawing.Point(368, 368)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(96, 40)
        Me.cmdDelete.TabIndex = 229
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblLimitDescription
        '
        Me.lblLimitDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.ForeColor = System.Drawing.Color.White
        Me.lblLimitDescription.Appearance = Appearance39
        Me.lblLimitDescription.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLimitDescription.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLimitDescription.Location = New System.Drawing.Point(8, 480)
        Me.lblLimitDescription.Name = "lblLimitDescription"
        Me.lblLimitDescription.Size = New System.Drawing.Size(104, 24)
        Me.lblLimitDescription.TabIndex = 207
        Me.lblLimitDescription.Text = "Remaining:"
        Me.lblLimitDescription.Visible = False
        '
        'lblLimitAmount
        '
        Me.lblLimitAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.ForeColor = System.Drawing.Color.White
        Appearance40.TextHAlignAsString = "Right"
        Me.lblLimitAmount.Appearance = Appearance40
        Me.lblLimitAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLimitAmount.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLimitAmount.Location = New System.Drawing.Point(96, 480)
        Me.lblLimitAmount.Name = "lblLimitAmount"
        Me.lblLimitAmount.Size = New System.Drawing.Size(80, 24)
        Me.lblLimitAmount.TabIndex = 206
        Me.lblLimitAmount.Text = "$ 0.00"
        Me.lblLimitAmount.Visible = False
        '
        'lblItems
        '
        Me.lblItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.ForeColor = System.Drawing.Color.White
        Appearance41.TextHAlignAsString = "Right"
        Me.lblItems.Appearance = Appearance41
        Me.lblItems.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblItems.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItems.Location = New System.Drawing.Point(88, 312)
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Size = New System.Drawing.Size(88, 24)
        Me.lblItems.TabIndex = 205
        Me.lblItems.Text = "9999 Items"
        '
        'lblLines
        '
        Me.lblLines.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.ForeColor = System.Drawing.Color.White
        Appearance42.TextHAlignAsString = "Left"
        Me.lblLines.Appearance = Appearance42
        Me.lblLines.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLines.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLines.Location = New System.Drawing.Point(8, 312)
        Me.lblLines.Name = "lblLines"
        Me.lblLines.Size = New System.Drawing.Size(80, 24)
        Me.lblLines.TabIndex = 203
        Me.lblLines.Text = "999 Lines"
        '
        'ucOrders
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucOrders"
        Me.Size = New System.Drawing.Size(752, 520)
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UcInmateStatus1 As ucInmateStatus
    Friend WithEvents UltraGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents nmCode As ucIntegerEdit
    Friend WithEvents nmQty As ucIntegerEdit
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPickInmate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSubtotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTaxes As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOrderTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOrderSelect As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbInvoices As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents lblLines As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblItems As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLimitAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLimitDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
End Class
