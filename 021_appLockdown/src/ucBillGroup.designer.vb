<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBillGroup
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("FinancialEntityList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityVersion")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID", -1, Nothing, 1433334391, 0, 0)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowNegativeCashDisbursements")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDRef")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryBankAccountID")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneOrderID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneInterfaceResidentID")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentWristbandID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimarySavingsBankAccountID")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ActualSavingsBankAccountID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhotoFile")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 1433334391, 3, 0)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OPUSID")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MiddleInitial")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayNameID")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayBookingID")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayLocation")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReceiptName")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateOpened")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateClosed")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityGroup")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentSubGroup")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowedUserId")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckPayTo")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercentInitial")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InitialCollectionAvgDays")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AvgBalancePayrollCollection")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashOnlySales")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectSalesTax")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectInitialPercentBill")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxRate")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxPercent")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxInPrice")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MergeEntityID")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DebtWriteOffDays")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxCollectionFundID")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax2CollectionFundID")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax3CollectionFundID")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax4CollectionFundID")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SocialSecurityID")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DOCNumber")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DriversLicense")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IndividualBondSweepChecks")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerID")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReleaseDisposition")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayrollCollectionPercent")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FederalID")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ScheduledReleaseDate")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsLANDAVELActive")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OldDebtWriteOffEnabled")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteOffReleaseDebt")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssignedUserID")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Jurisdiction")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EMType")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("District")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectionThresholdAmount")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FundGroupID")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBondFund")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinDiscretionaryBalance")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowNegativeBalance")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionDebtWriteOff")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinimumShippingBalance")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IgnoreNSFCheckDisburse")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HeldForAgency")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillingCode")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectOnRelease")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstName")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MiddleName")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastName")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SurName")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location1")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location2")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location3")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location4")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NegativePIN")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentIDString", -1, Nothing, 1433334391, 2, 0)
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookingID")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Race")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Gender")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EthnicCode")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EthnicCodeInt")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Birthday")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookInDate")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Age")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeLevel")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SoundexLastName")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LedgerReference")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SavingsEnabled")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerDiemCustomerID")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhonePassword")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowMedSavingsBillCollect")
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectOnlyWhileClosed")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Delete", 0, Nothing, 1433334391, 1, 0)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Residents", 1433334391)
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucBillGroup))
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim FinancialEntity1 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
        Dim FinancialEntity2 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.Residents = New libLockdown.FinancialEntityList()
        Me.gridResidents = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.lblPickInmate = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UcCheck1 = New appLockdown.ucCheck()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UcBill1 = New ucBill()
        Me.cmbRestrictions = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.chkAllowClosed = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllowClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel2.TabIndex = 298
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = Appearance2
        Me.UcAccountFind1.AutoSelectNextControl = False
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance3
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = False
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.ExcludeGiftCardFund = False
        Me.UcAccountFind1.ExcludeMergedAccounts = False
        Me.UcAccountFind1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(184, 24)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowBondSiteFunds = False
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = False
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = False
        Me.UcAccountFind1.ShowResidents = True
        Me.UcAccountFind1.ShowSiteFunds = False
        Me.UcAccountFind1.Size = New System.Drawing.Size(368, 22)
        Me.UcAccountFind1.TabIndex = 0
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Residents
        '
        Me.Residents.DBSaveReload = True
        '
        'gridResidents
        '
        Me.gridResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridResidents.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridResidents.DataSource = Me.Residents
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.gridResidents.DisplayLayout.Appearance = Appearance4
        Me.gridResidents.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 33
        UltraGridColumn3.Header.VisiblePosition = 100
        UltraGridColumn4.Header.VisiblePosition = 36
        UltraGridColumn5.Header.VisiblePosition = 27
        UltraGridColumn6.Header.VisiblePosition = 3
        UltraGridColumn7.Header.VisiblePosition = 9
        UltraGridColumn8.Header.VisiblePosition = 11
        UltraGridColumn9.Header.VisiblePosition = 85
        UltraGridColumn10.Header.VisiblePosition = 57
        UltraGridColumn11.Header.VisiblePosition = 5
        UltraGridColumn12.Width = 405
        UltraGridColumn13.Header.VisiblePosition = 31
        UltraGridColumn13.Width = 18
        UltraGridColumn14.Header.VisiblePosition = 72
        UltraGridColumn15.Header.VisiblePosition = 15
        UltraGridColumn16.Header.VisiblePosition = 24
        UltraGridColumn17.Header.VisiblePosition = 18
        UltraGridColumn18.Header.VisiblePosition = 45
        UltraGridColumn19.Header.VisiblePosition = 90
        UltraGridColumn19.Width = 18
        UltraGridColumn20.Header.VisiblePosition = 68
        UltraGridColumn20.Width = 17
        UltraGridColumn21.Header.VisiblePosition = 54
        UltraGridColumn21.Width = 17
        UltraGridColumn22.Header.VisiblePosition = 16
        UltraGridColumn22.Width = 18
        UltraGridColumn23.Header.VisiblePosition = 38
        UltraGridColumn23.Width = 14
        UltraGridColumn24.Header.VisiblePosition = 92
        UltraGridColumn25.Header.VisiblePosition = 25
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.Width = 207
        UltraGridColumn26.Header.VisiblePosition = 50
        UltraGridColumn27.Header.VisiblePosition = 63
        UltraGridColumn27.Width = 18
        UltraGridColumn28.Header.VisiblePosition = 53
        UltraGridColumn28.Width = 16
        UltraGridColumn29.Header.VisiblePosition = 56
        UltraGridColumn30.Header.VisiblePosition = 42
        UltraGridColumn31.Header.VisiblePosition = 47
        UltraGridColumn32.Header.VisiblePosition = 74
        UltraGridColumn32.Width = 15
        UltraGridColumn33.Header.VisiblePosition = 59
        UltraGridColumn33.Width = 17
        UltraGridColumn34.Header.VisiblePosition = 12
        UltraGridColumn35.Header.VisiblePosition = 39
        UltraGridColumn36.Header.VisiblePosition = 98
        UltraGridColumn37.Header.VisiblePosition = 41
        UltraGridColumn38.Header.VisiblePosition = 52
        UltraGridColumn39.Header.VisiblePosition = 89
        UltraGridColumn40.Header.VisiblePosition = 76
        UltraGridColumn41.Header.VisiblePosition = 35
        UltraGridColumn42.Header.VisiblePosition = 102
        UltraGridColumn43.Header.VisiblePosition = 10
        UltraGridColumn44.Header.VisiblePosition = 19
        UltraGridColumn45.Header.VisiblePosition = 91
        UltraGridColumn46.Header.VisiblePosition = 70
        UltraGridColumn47.Header.VisiblePosition = 32
        UltraGridColumn48.Header.VisiblePosition = 43
        UltraGridColumn49.Header.VisiblePosition = 20
        UltraGridColumn50.Header.VisiblePosition = 44
        UltraGridColumn51.Header.VisiblePosition = 77
        UltraGridColumn52.Header.VisiblePosition = 95
        UltraGridColumn53.Header.VisiblePosition = 28
        UltraGridColumn54.Header.VisiblePosition = 49
        UltraGridColumn55.Header.VisiblePosition = 55
        UltraGridColumn56.Header.VisiblePosition = 30
        UltraGridColumn57.Header.VisiblePosition = 61
        UltraGridColumn58.Header.VisiblePosition = 64
        UltraGridColumn59.Header.VisiblePosition = 65
        UltraGridColumn60.Header.VisiblePosition = 69
        UltraGridColumn61.Header.VisiblePosition = 71
        UltraGridColumn62.Header.VisiblePosition = 73
        UltraGridColumn63.Header.VisiblePosition = 66
        UltraGridColumn64.Header.VisiblePosition = 86
        UltraGridColumn65.Header.VisiblePosition = 26
        UltraGridColumn66.Header.VisiblePosition = 51
        UltraGridColumn67.Header.VisiblePosition = 21
        UltraGridColumn68.Header.VisiblePosition = 13
        UltraGridColumn69.Header.VisiblePosition = 99
        UltraGridColumn70.Header.VisiblePosition = 67
        UltraGridColumn71.Header.VisiblePosition = 81
        UltraGridColumn72.Header.VisiblePosition = 83
        UltraGridColumn73.Header.VisiblePosition = 97
        UltraGridColumn73.Width = 18
        UltraGridColumn74.Header.VisiblePosition = 96
        UltraGridColumn74.Width = 18
        UltraGridColumn75.Header.VisiblePosition = 60
        UltraGridColumn75.Width = 18
        UltraGridColumn76.Header.VisiblePosition = 46
        UltraGridColumn76.Width = 18
        UltraGridColumn77.Header.VisiblePosition = 33
        UltraGridColumn77.Width = 18
        UltraGridColumn78.Header.VisiblePosition = 78
        UltraGridColumn78.Width = 18
        UltraGridColumn79.Header.VisiblePosition = 29
        UltraGridColumn79.Width = 18
        UltraGridColumn80.Header.VisiblePosition = 75
        UltraGridColumn80.Width = 18
        UltraGridColumn81.Header.VisiblePosition = 93
        UltraGridColumn82.Header.Caption = "ID"
        UltraGridColumn82.Width = 87
        UltraGridColumn83.Header.VisiblePosition = 7
        UltraGridColumn83.Width = 11
        UltraGridColumn84.Header.VisiblePosition = 58
        UltraGridColumn84.Width = 18
        UltraGridColumn85.Header.VisiblePosition = 22
        UltraGridColumn85.Width = 18
        UltraGridColumn86.Header.VisiblePosition = 17
        UltraGridColumn87.Header.VisiblePosition = 101
        UltraGridColumn88.Header.VisiblePosition = 37
        UltraGridColumn88.Width = 17
        UltraGridColumn89.Header.VisiblePosition = 87
        UltraGridColumn90.Header.VisiblePosition = 94
        UltraGridColumn91.Header.VisiblePosition = 80
        UltraGridColumn92.Header.VisiblePosition = 82
        UltraGridColumn92.Width = 20
        UltraGridColumn93.Header.VisiblePosition = 48
        UltraGridColumn93.Width = 19
        UltraGridColumn94.Header.VisiblePosition = 79
        UltraGridColumn95.Header.VisiblePosition = 40
        UltraGridColumn96.Header.VisiblePosition = 84
        UltraGridColumn97.Header.VisiblePosition = 103
        UltraGridColumn98.Header.VisiblePosition = 23
        UltraGridColumn99.Header.VisiblePosition = 62
        UltraGridColumn99.Width = 11
        UltraGridColumn100.Header.VisiblePosition = 34
        UltraGridColumn100.Width = 17
        UltraGridColumn101.Header.VisiblePosition = 88
        UltraGridColumn101.Width = 17
        UltraGridColumn102.Header.VisiblePosition = 8
        UltraGridColumn103.Header.VisiblePosition = 14
        UltraGridColumn104.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn104.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance5.Image = My.Resources.Resources.delete2_24
        UltraGridColumn104.CellButtonAppearance = Appearance5
        UltraGridColumn104.Header.Caption = ""
        UltraGridColumn104.MaxWidth = 25
        UltraGridColumn104.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn104.Width = 22
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100, UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Key = "Residents"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridResidents.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridResidents.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.gridResidents.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridResidents.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResidents.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.gridResidents.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Me.gridResidents.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridResidents.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 10.0!
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridResidents.DisplayLayout.Override.HeaderAppearance = Appearance7
        Me.gridResidents.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.gridResidents.DisplayLayout.Override.RowSelectorAppearance = Appearance8
        Me.gridResidents.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.gridResidents.DisplayLayout.Override.SelectedRowAppearance = Appearance9
        Me.gridResidents.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridResidents.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridResidents.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridResidents.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridResidents.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridResidents.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridResidents.Location = New System.Drawing.Point(24, 88)
        Me.gridResidents.Name = "gridResidents"
        Me.gridResidents.Size = New System.Drawing.Size(514, 240)
        Me.gridResidents.TabIndex = 300
        Me.gridResidents.TabStop = False
        Me.gridResidents.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResidents.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance10.Image = My.Resources.Resources.check24
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance10
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(184, 552)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 40)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance11.Image = My.Resources.Resources.delete2_24
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDelete.Appearance = Appearance11
        Me.cmdDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 11.5!, System.Drawing.FontStyle.Bold)
        Me.cmdDelete.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDelete.Location = New System.Drawing.Point(348, 552)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(104, 40)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Text = "Remove"
        Me.cmdDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPickInmate
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPickInmate.Appearance = Appearance12
        Me.lblPickInmate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPickInmate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPickInmate.Location = New System.Drawing.Point(32, 24)
        Me.lblPickInmate.Name = "lblPickInmate"
        Me.lblPickInmate.Size = New System.Drawing.Size(152, 24)
        Me.lblPickInmate.TabIndex = 315
        Me.lblPickInmate.Text = "Bill Resident:"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance13.Image = My.Resources.Resources.delete24
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance13
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(512, 552)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(104, 40)
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UcCheck1
        '
        Me.UcCheck1.Address1 = ""
        Me.UcCheck1.Address2 = ""
        Me.UcCheck1.Amount = 0L
        Me.UcCheck1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UcCheck1.BackgroundImage = CType(resources.GetObject("UcCheck1.BackgroundImage"), System.Drawing.Image)
        Me.UcCheck1.BankAccount = Nothing
        Me.UcCheck1.CheckNumber = 0L
        Me.UcCheck1.City = ""
        Me.UcCheck1.Comment = ""
        Me.UcCheck1.DamagedCheckMode = False
        Me.UcCheck1.Entity = Nothing
        Me.UcCheck1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcCheck1.IgnoreDebt = False
        Me.UcCheck1.IsBondRefund = False
        Me.UcCheck1.Location = New System.Drawing.Point(40, 296)
        Me.UcCheck1.Name = "UcCheck1"
        Me.UcCheck1.PayTo = ""
        Me.UcCheck1.PrintAccountInfo = False
        Me.UcCheck1.PrintAccountInfoVisable = False
        Me.UcCheck1.PrintAddress = False
        Me.UcCheck1.PrintAddressVisible = False
        Me.UcCheck1.PrintCheck = False
        Me.UcCheck1.PrintCheckVisable = True
        Me.UcCheck1.ReleaseMode = True
        Me.UcCheck1.ShowWindowReceiptOption = False
        Me.UcCheck1.Size = New System.Drawing.Size(696, 248)
        Me.UcCheck1.SkipValidation = False
        Me.UcCheck1.State = ""
        Me.UcCheck1.TabIndex = 320
        Me.UcCheck1.WindowReceipt = False
        Me.UcCheck1.ZipCode = ""
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance14
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(16, 600)
        Me.UltraLabel4.TabIndex = 324
        '
        'UcBill1
        '
        Me.UcBill1.Amount = 0L
        Me.UcBill1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UcBill1.BackColor = System.Drawing.SystemColors.Control
        Me.UcBill1.Comment = ""
        FinancialEntity1.AllowedUserId = 0
        FinancialEntity1.AllowMedSavingsBillCollect = False
        FinancialEntity1.AllowNegativeBalance = False
        FinancialEntity1.AllowNegativeCashDisbursements = False
        FinancialEntity1.AssignedUserID = 0
        FinancialEntity1.AutoTransactionDebtWriteOff = False
        FinancialEntity1.AvgBalancePayrollCollection = False
        FinancialEntity1.BillingCode = ""
        FinancialEntity1.Birthday = New Date(1800, 1, 1, 0, 0, 0, 0)
        FinancialEntity1.BookInDate = New Date(2017, 10, 2, 16, 42, 28, 829)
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
        FinancialEntity1.DateClosed = New Date(2017, 10, 2, 16, 42, 28, 497)
        FinancialEntity1.DateOpened = New Date(2017, 10, 2, 16, 42, 28, 497)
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
        FinancialEntity1.FundGroupID = 0
        FinancialEntity1.Gender = "M"
        FinancialEntity1.GUIDRef = New System.Guid("04465bae-5dee-428b-8875-a37245e7b160")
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
        FinancialEntity1.MergeEntityID = 0L
        FinancialEntity1.MiddleName = ""
        FinancialEntity1.MinDiscretionaryBalance = 0
        FinancialEntity1.MinimumShippingBalance = 0L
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
        FinancialEntity1.PrivilegeLevel = 5L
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
        Me.UcBill1.Entity = FinancialEntity1
        Me.UcBill1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcBill1.Location = New System.Drawing.Point(19, 368)
        Me.UcBill1.Name = "UcBill1"
        FinancialEntity2.AllowedUserId = 0
        FinancialEntity2.AllowMedSavingsBillCollect = False
        FinancialEntity2.AllowNegativeBalance = False
        FinancialEntity2.AllowNegativeCashDisbursements = False
        FinancialEntity2.AssignedUserID = 0
        FinancialEntity2.AutoTransactionDebtWriteOff = False
        FinancialEntity2.AvgBalancePayrollCollection = False
        FinancialEntity2.BillingCode = ""
        FinancialEntity2.Birthday = New Date(1800, 1, 1, 0, 0, 0, 0)
        FinancialEntity2.BookInDate = New Date(2021, 3, 16, 12, 39, 17, 372)
        FinancialEntity2.BookingID = "0"
        FinancialEntity2.CashOnlySales = False
        FinancialEntity2.CheckPayTo = ""
        FinancialEntity2.CollectInitialPercentBill = False
        FinancialEntity2.CollectionThresholdAmount = 0
        FinancialEntity2.CollectOnlyWhileClosed = False
        FinancialEntity2.CollectOnRelease = True
        FinancialEntity2.CollectPercent = 100
        FinancialEntity2.CollectPercentInitial = 100
        FinancialEntity2.CollectPriority = 1
        FinancialEntity2.CollectSalesTax = False
        FinancialEntity2.Comment = ""
        FinancialEntity2.CustomerID = 0
        FinancialEntity2.DateClosed = New Date(2021, 3, 16, 12, 39, 17, 370)
        FinancialEntity2.DateOpened = New Date(2021, 3, 16, 12, 39, 17, 370)
        FinancialEntity2.DBSaveReload = True
        FinancialEntity2.DebtWriteOffDays = 0
        FinancialEntity2.District = ""
        FinancialEntity2.DOCNumber = ""
        FinancialEntity2.DriversLicense = ""
        FinancialEntity2.EMType = ""
        FinancialEntity2.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Unspecified
        FinancialEntity2.EthnicCode = libLockdown.FinancialEntity.EthnicGroupEnum.Unspecified
        FinancialEntity2.EthnicCodeInt = 0
        FinancialEntity2.FederalID = ""
        FinancialEntity2.FirstName = ""
        FinancialEntity2.FundGroupID = 0
        FinancialEntity2.Gender = "M"
        FinancialEntity2.GUIDRef = New System.Guid("365daebf-f611-4cb2-8b7d-0cda6c68b73e")
        FinancialEntity2.HeldForAgency = ""
        FinancialEntity2.IgnoreNSFCheckDisburse = False
        FinancialEntity2.IndividualBondSweepChecks = False
        FinancialEntity2.InitialCollectionAvgDays = 1
        FinancialEntity2.InventoryID = 0
        FinancialEntity2.IsActive = True
        FinancialEntity2.IsBondFund = False
        FinancialEntity2.IsLANDAVELActive = False
        FinancialEntity2.Jurisdiction = ""
        FinancialEntity2.LastName = ""
        FinancialEntity2.Location1 = ""
        FinancialEntity2.Location2 = ""
        FinancialEntity2.Location3 = ""
        FinancialEntity2.Location4 = ""
        FinancialEntity2.MergeEntityID = 0L
        FinancialEntity2.MiddleName = ""
        FinancialEntity2.MinDiscretionaryBalance = 0
        FinancialEntity2.MinimumShippingBalance = 0L
        FinancialEntity2.Name = ""
        FinancialEntity2.NegativePIN = 0
        FinancialEntity2.OldDebtWriteOffEnabled = True
        FinancialEntity2.OPUSID = ""
        FinancialEntity2.PayrollCollectionPercent = 100
        FinancialEntity2.PerDiemCustomerID = 0
        FinancialEntity2.PhoneOrderID = ""
        FinancialEntity2.PhonePassword = 0
        FinancialEntity2.PhotoFile = ""
        FinancialEntity2.PrimaryBankAccountID = 0
        FinancialEntity2.PrimarySavingsBankAccountID = 0
        FinancialEntity2.PrivilegeLevel = 5L
        FinancialEntity2.Race = ""
        FinancialEntity2.ReleaseDisposition = ""
        FinancialEntity2.ResidentIDString = "0"
        FinancialEntity2.ResidentSubGroup = libLockdown.FinancialEntity.ResidentSubGroups.None
        FinancialEntity2.SalesTaxInPrice = False
        FinancialEntity2.SalesTaxPercent = 0R
        FinancialEntity2.SalesTaxRate = 0
        FinancialEntity2.SavingsEnabled = False
        FinancialEntity2.ScheduledReleaseDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        FinancialEntity2.SocialSecurityID = ""
        FinancialEntity2.SurName = ""
        FinancialEntity2.Tax2CollectionFundID = 0
        FinancialEntity2.Tax3CollectionFundID = 0
        FinancialEntity2.Tax4CollectionFundID = 0
        FinancialEntity2.TaxCollectionFundID = 0
        FinancialEntity2.WriteOffReleaseDebt = False
        Me.UcBill1.PayEntity = FinancialEntity2
        Me.UcBill1.Size = New System.Drawing.Size(776, 175)
        Me.UcBill1.TabIndex = 2
        '
        'cmbRestrictions
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRestrictions.Appearance = Appearance15
        Me.cmbRestrictions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbRestrictions.ButtonAppearance = Appearance16
        Me.cmbRestrictions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbRestrictions.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.cmbRestrictions.Location = New System.Drawing.Point(184, 48)
        Me.cmbRestrictions.Name = "cmbRestrictions"
        Me.cmbRestrictions.Size = New System.Drawing.Size(368, 22)
        Me.cmbRestrictions.TabIndex = 1
        Me.cmbRestrictions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance17
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(32, 48)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel1.TabIndex = 327
        Me.UltraLabel1.Text = "Bill Group:"
        '
        'picSearch
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picSearch.Appearance = Appearance18
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = resources.GetObject("picSearch.Image")
        Me.picSearch.Location = New System.Drawing.Point(554, 27)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 328
        '
        'chkAllowClosed
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 10.0!
        Appearance19.ForeColor = System.Drawing.Color.DimGray
        Me.chkAllowClosed.Appearance = Appearance19
        Me.chkAllowClosed.BackColor = System.Drawing.Color.White
        Me.chkAllowClosed.BackColorInternal = System.Drawing.Color.White
        Me.chkAllowClosed.Location = New System.Drawing.Point(600, 28)
        Me.chkAllowClosed.Name = "chkAllowClosed"
        Me.chkAllowClosed.Size = New System.Drawing.Size(192, 14)
        Me.chkAllowClosed.TabIndex = 340
        Me.chkAllowClosed.Text = "Allow Closed Accounts"
        '
        'ucBillGroup
        '
        Me.Controls.Add(Me.chkAllowClosed)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmbRestrictions)
        Me.Controls.Add(Me.UcBill1)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.gridResidents)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.lblPickInmate)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UcCheck1)
        Me.Name = "ucBillGroup"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllowClosed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind1 As appLockdown.ucAccountFind
    Friend WithEvents Residents As libLockdown.FinancialEntityList
    Friend WithEvents gridResidents As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPickInmate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UcCheck1 As appLockdown.ucCheck
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UcBill1 As ucBill
    Friend WithEvents cmbRestrictions As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkAllowClosed As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
