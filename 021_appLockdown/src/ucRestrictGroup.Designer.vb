<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucRestrictGroup
    Inherits System.Windows.Forms.UserControl

    'ucRestrictGroup overrides dispose to clean up the component list.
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

    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind1 As ucAccountFind
    Friend WithEvents Residents As libLockdown.FinancialEntityList
    Friend WithEvents gridResidents As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPickInmate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UcCheck1 As ucCheck
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbRestrictions As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmManualAssignDays As ucIntegerEdit
    Friend WithEvents lblRestrictionRemoveAfter As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtRestrictionRemove As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblRestrictionRemoveOn As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbNewRestrictions As Infragistics.Win.UltraWinEditors.UltraComboEditor

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraLabel2_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UcAccountFind1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim gridResidents_DisplayLayout_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("FinancialEntityList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityVersion")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID", -1, Nothing, 457533719, 0, 0)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowNegativeCashDisbursements")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDRef")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryBankAccountID")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneOrderID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneInterfaceResidentID")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentWristbandID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimarySavingsBankAccountID")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ActualSavingsBankAccountID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhotoFile")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 457533719, 1, 0)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OPUSID")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayNameID")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayLocation")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReceiptName")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateOpened")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateClosed")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityGroup")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentSubGroup")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowedUserId")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckPayTo")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercentInitial")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InitialCollectionAvgDays")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AvgBalancePayrollCollection")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashOnlySales")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectSalesTax")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectInitialPercentBill")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxRate")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxPercent")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxInPrice")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MergeEntityID")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DebtWriteOffDays")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxCollectionFundID")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax2CollectionFundID")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax3CollectionFundID")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax4CollectionFundID")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SocialSecurityID")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DOCNumber")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DriversLicense")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IndividualBondSweepChecks")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerID")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReleaseDisposition")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayrollCollectionPercent")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FederalID")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ScheduledReleaseDate")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsLANDAVELActive")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OldDebtWriteOffEnabled")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteOffReleaseDebt")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssignedUserID")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Jurisdiction")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EMType")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("District")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectionThresholdAmount")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBondFund")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinDiscretionaryBalance")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowNegativeBalance")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionDebtWriteOff")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinimumShippingBalance")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IgnoreNSFCheckDisburse")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HeldForAgency")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillingCode")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectOnRelease")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstName")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MiddleName")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastName")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SurName")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location1")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location2")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location3")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location4")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NegativePIN")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentIDString")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookingID")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Race")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Gender")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EthnicCode")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EthnicCodeInt")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Birthday")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookInDate")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Age")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeLevel")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SoundexLastName")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LedgerReference")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SavingsEnabled")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerDiemCustomerID")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhonePassword")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowMedSavingsBillCollect")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectOnlyWhileClosed")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Residents", 457533719)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim cmdSave_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim cmdDelete_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim lblPickInmate_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim CmdClose_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucRestrictGroup))
        Dim UltraLabel4_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim cmbRestrictions_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonAppearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraLabel1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim picSearch_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraLabel7_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim nmManualAssignDays_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim lblRestrictionRemoveAfter_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim cmbNewRestrictions_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim cmbNewRestrictions_ButtonAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraLabel3_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim dtRestrictionRemove_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim lblRestrictionRemoveOn_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAccountFind1 = New ucAccountFind()
        Me.Residents = New libLockdown.FinancialEntityList()
        Me.gridResidents = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.lblPickInmate = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UcCheck1 = New ucCheck()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbRestrictions = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmManualAssignDays = New ucIntegerEdit()
        Me.lblRestrictionRemoveAfter = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbNewRestrictions = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtRestrictionRemove = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.lblRestrictionRemoveOn = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmManualAssignDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNewRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtRestrictionRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        UltraLabel2_Appearance.BackColor = System.Drawing.Color.White
        UltraLabel2_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        UltraLabel2_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        UltraLabel2_Appearance.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        UltraLabel2_Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = UltraLabel2_Appearance
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel2.TabIndex = 298
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        UcAccountFind1_Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = UcAccountFind1_Appearance
        Me.UcAccountFind1.AutoSelectNextControl = False
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        ButtonAppearance1.BackColor = System.Drawing.Color.White
        ButtonAppearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        ButtonAppearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        ButtonAppearance1.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.UcAccountFind1.ButtonAppearance = ButtonAppearance1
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
        Me.gridResidents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridResidents.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridResidents.DataSource = Me.Residents
        gridResidents_DisplayLayout_Appearance.BackColor = System.Drawing.Color.White
        gridResidents_DisplayLayout_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        gridResidents_DisplayLayout_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        gridResidents_DisplayLayout_Appearance.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.gridResidents.DisplayLayout.Appearance = gridResidents_DisplayLayout_Appearance
        Me.gridResidents.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 271
        UltraGridColumn3.Header.VisiblePosition = 96
        UltraGridColumn4.Header.VisiblePosition = 33
        UltraGridColumn5.Header.VisiblePosition = 24
        UltraGridColumn6.Header.VisiblePosition = 2
        UltraGridColumn7.Header.VisiblePosition = 7
        UltraGridColumn8.Header.VisiblePosition = 9
        UltraGridColumn9.Header.VisiblePosition = 81
        UltraGridColumn10.Header.VisiblePosition = 54
        UltraGridColumn11.Header.VisiblePosition = 4
        UltraGridColumn12.Width = 481
        UltraGridColumn13.Header.VisiblePosition = 28
        UltraGridColumn13.Width = 18
        UltraGridColumn14.Header.VisiblePosition = 68
        UltraGridColumn15.Header.VisiblePosition = 21
        UltraGridColumn16.Header.VisiblePosition = 42
        UltraGridColumn17.Header.VisiblePosition = 86
        UltraGridColumn17.Width = 18
        UltraGridColumn18.Header.VisiblePosition = 64
        UltraGridColumn18.Width = 17
        UltraGridColumn19.Header.VisiblePosition = 51
        UltraGridColumn19.Width = 17
        UltraGridColumn20.Header.VisiblePosition = 14
        UltraGridColumn20.Width = 18
        UltraGridColumn21.Header.VisiblePosition = 35
        UltraGridColumn21.Width = 14
        UltraGridColumn22.Header.VisiblePosition = 88
        UltraGridColumn23.Header.VisiblePosition = 22
        UltraGridColumn23.Hidden = True
        UltraGridColumn23.Width = 207
        UltraGridColumn24.Header.VisiblePosition = 47
        UltraGridColumn25.Header.VisiblePosition = 60
        UltraGridColumn25.Width = 18
        UltraGridColumn26.Header.VisiblePosition = 50
        UltraGridColumn26.Width = 16
        UltraGridColumn27.Header.VisiblePosition = 53
        UltraGridColumn28.Header.VisiblePosition = 39
        UltraGridColumn29.Header.VisiblePosition = 44
        UltraGridColumn30.Header.VisiblePosition = 70
        UltraGridColumn30.Width = 15
        UltraGridColumn31.Header.VisiblePosition = 56
        UltraGridColumn31.Width = 17
        UltraGridColumn32.Header.VisiblePosition = 10
        UltraGridColumn33.Header.VisiblePosition = 36
        UltraGridColumn34.Header.VisiblePosition = 94
        UltraGridColumn35.Header.VisiblePosition = 38
        UltraGridColumn36.Header.VisiblePosition = 49
        UltraGridColumn37.Header.VisiblePosition = 85
        UltraGridColumn38.Header.VisiblePosition = 72
        UltraGridColumn39.Header.VisiblePosition = 32
        UltraGridColumn40.Header.VisiblePosition = 98
        UltraGridColumn41.Header.VisiblePosition = 8
        UltraGridColumn42.Header.VisiblePosition = 16
        UltraGridColumn43.Header.VisiblePosition = 87
        UltraGridColumn44.Header.VisiblePosition = 66
        UltraGridColumn45.Header.VisiblePosition = 29
        UltraGridColumn46.Header.VisiblePosition = 40
        UltraGridColumn47.Header.VisiblePosition = 17
        UltraGridColumn48.Header.VisiblePosition = 41
        UltraGridColumn49.Header.VisiblePosition = 73
        UltraGridColumn50.Header.VisiblePosition = 91
        UltraGridColumn51.Header.VisiblePosition = 25
        UltraGridColumn52.Header.VisiblePosition = 46
        UltraGridColumn53.Header.VisiblePosition = 52
        UltraGridColumn54.Header.VisiblePosition = 27
        UltraGridColumn55.Header.VisiblePosition = 58
        UltraGridColumn56.Header.VisiblePosition = 61
        UltraGridColumn57.Header.VisiblePosition = 62
        UltraGridColumn58.Header.VisiblePosition = 65
        UltraGridColumn59.Header.VisiblePosition = 67
        UltraGridColumn60.Header.VisiblePosition = 69
        UltraGridColumn61.Header.VisiblePosition = 82
        UltraGridColumn62.Header.VisiblePosition = 23
        UltraGridColumn63.Header.VisiblePosition = 48
        UltraGridColumn64.Header.VisiblePosition = 18
        UltraGridColumn65.Header.VisiblePosition = 11
        UltraGridColumn66.Header.VisiblePosition = 95
        UltraGridColumn67.Header.VisiblePosition = 63
        UltraGridColumn68.Header.VisiblePosition = 77
        UltraGridColumn69.Header.VisiblePosition = 79
        UltraGridColumn70.Header.VisiblePosition = 93
        UltraGridColumn70.Width = 18
        UltraGridColumn71.Header.VisiblePosition = 92
        UltraGridColumn71.Width = 18
        UltraGridColumn72.Header.VisiblePosition = 57
        UltraGridColumn72.Width = 18
        UltraGridColumn73.Header.VisiblePosition = 43
        UltraGridColumn73.Width = 18
        UltraGridColumn74.Header.VisiblePosition = 30
        UltraGridColumn74.Width = 18
        UltraGridColumn75.Header.VisiblePosition = 74
        UltraGridColumn75.Width = 18
        UltraGridColumn76.Header.VisiblePosition = 26
        UltraGridColumn76.Width = 18
        UltraGridColumn77.Header.VisiblePosition = 71
        UltraGridColumn77.Width = 18
        UltraGridColumn78.Header.VisiblePosition = 89
        UltraGridColumn79.Header.VisiblePosition = 13
        UltraGridColumn80.Header.VisiblePosition = 5
        UltraGridColumn80.Width = 11
        UltraGridColumn81.Header.VisiblePosition = 55
        UltraGridColumn81.Width = 18
        UltraGridColumn82.Header.VisiblePosition = 19
        UltraGridColumn82.Width = 18
        UltraGridColumn83.Header.VisiblePosition = 15
        UltraGridColumn84.Header.VisiblePosition = 97
        UltraGridColumn85.Header.VisiblePosition = 34
        UltraGridColumn85.Width = 17
        UltraGridColumn86.Header.VisiblePosition = 83
        UltraGridColumn87.Header.VisiblePosition = 90
        UltraGridColumn88.Header.VisiblePosition = 76
        UltraGridColumn89.Header.VisiblePosition = 78
        UltraGridColumn89.Width = 20
        UltraGridColumn90.Header.VisiblePosition = 45
        UltraGridColumn90.Width = 19
        UltraGridColumn91.Header.VisiblePosition = 75
        UltraGridColumn92.Header.VisiblePosition = 37
        UltraGridColumn93.Header.VisiblePosition = 80
        UltraGridColumn94.Header.VisiblePosition = 99
        UltraGridColumn95.Header.VisiblePosition = 20
        UltraGridColumn96.Header.VisiblePosition = 59
        UltraGridColumn96.Width = 11
        UltraGridColumn97.Header.VisiblePosition = 31
        UltraGridColumn97.Width = 17
        UltraGridColumn98.Header.VisiblePosition = 84
        UltraGridColumn98.Width = 17
        UltraGridColumn99.Header.VisiblePosition = 6
        UltraGridColumn100.Header.VisiblePosition = 12
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Key = "Residents"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridResidents.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridResidents.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.gridResidents.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridResidents.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResidents.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.gridResidents.DisplayLayout.Override.CardAreaAppearance = Appearance1
        Me.gridResidents.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridResidents.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Appearance2.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridResidents.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.gridResidents.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance3.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.gridResidents.DisplayLayout.Override.RowSelectorAppearance = Appearance3
        Me.gridResidents.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.gridResidents.DisplayLayout.Override.SelectedRowAppearance = Appearance4
        Me.gridResidents.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridResidents.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridResidents.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridResidents.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridResidents.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridResidents.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridResidents.Location = New System.Drawing.Point(24, 88)
        Me.gridResidents.Name = "gridResidents"
        Me.gridResidents.Size = New System.Drawing.Size(752, 360)
        Me.gridResidents.TabIndex = 300
        Me.gridResidents.TabStop = False
        Me.gridResidents.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResidents.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdSave_Appearance.BackColor = System.Drawing.Color.White
        cmdSave_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        cmdSave_Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdSave_Appearance.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        cmdSave_Appearance.Image = My.Resources.Resources.check24
        cmdSave_Appearance.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = cmdSave_Appearance
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(184, 552)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 40)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Assign"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdDelete_Appearance.BackColor = System.Drawing.Color.White
        cmdDelete_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        cmdDelete_Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdDelete_Appearance.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        cmdDelete_Appearance.Image = My.Resources.Resources.delete2_24
        cmdDelete_Appearance.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdDelete.Appearance = cmdDelete_Appearance
        Me.cmdDelete.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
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
        lblPickInmate_Appearance.BackColor = System.Drawing.Color.White
        lblPickInmate_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        lblPickInmate_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        lblPickInmate_Appearance.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        lblPickInmate_Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPickInmate.Appearance = lblPickInmate_Appearance
        Me.lblPickInmate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPickInmate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPickInmate.Location = New System.Drawing.Point(32, 24)
        Me.lblPickInmate.Name = "lblPickInmate"
        Me.lblPickInmate.Size = New System.Drawing.Size(152, 24)
        Me.lblPickInmate.TabIndex = 315
        Me.lblPickInmate.Text = "Restrict Resident:"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        CmdClose_Appearance.BackColor = System.Drawing.Color.White
        CmdClose_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        CmdClose_Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CmdClose_Appearance.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        CmdClose_Appearance.Image = My.Resources.Resources.delete24
        CmdClose_Appearance.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = CmdClose_Appearance
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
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
        Me.UcCheck1.Amount = CType(0, Long)
        Me.UcCheck1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UcCheck1.BackgroundImage = CType(resources.GetObject("UcCheck1.BackgroundImage"), System.Drawing.Image)
        Me.UcCheck1.BankAccount = Nothing
        Me.UcCheck1.CheckNumber = CType(0, Long)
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
        UltraLabel4_Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        UltraLabel4_Appearance.BackColor2 = System.Drawing.Color.RoyalBlue
        UltraLabel4_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        UltraLabel4_Appearance.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        UltraLabel4_Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = UltraLabel4_Appearance
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Dashed
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(16, 600)
        Me.UltraLabel4.TabIndex = 324
        '
        'cmbRestrictions
        '
        cmbRestrictions_Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRestrictions.Appearance = cmbRestrictions_Appearance
        Me.cmbRestrictions.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        ButtonAppearance2.BackColor = System.Drawing.Color.White
        ButtonAppearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        ButtonAppearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        ButtonAppearance2.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.cmbRestrictions.ButtonAppearance = ButtonAppearance2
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
        UltraLabel1_Appearance.BackColor = System.Drawing.Color.White
        UltraLabel1_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        UltraLabel1_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        UltraLabel1_Appearance.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        UltraLabel1_Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel1.Appearance = UltraLabel1_Appearance
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(32, 48)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel1.TabIndex = 327
        Me.UltraLabel1.Text = "Restrict Group:"
        '
        'picSearch
        '
        picSearch_Appearance.BackColor = System.Drawing.Color.White
        picSearch_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        picSearch_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        picSearch_Appearance.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.picSearch.Appearance = picSearch_Appearance
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = CType(resources.GetObject("picSearch.Image"), Object)
        Me.picSearch.Location = New System.Drawing.Point(554, 27)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 328
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        UltraLabel7_Appearance.BackColor = System.Drawing.Color.White
        UltraLabel7_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        UltraLabel7_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        UltraLabel7_Appearance.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        UltraLabel7_Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = UltraLabel7_Appearance
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(576, 484)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(40, 21)
        Me.UltraLabel7.TabIndex = 345
        Me.UltraLabel7.Text = "days"
        '
        'nmManualAssignDays
        '
        Me.nmManualAssignDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        nmManualAssignDays_Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        nmManualAssignDays_Appearance.ForeColor = System.Drawing.Color.Black
        nmManualAssignDays_Appearance.TextHAlignAsString = "Right"
        Me.nmManualAssignDays.Appearance = nmManualAssignDays_Appearance
        Me.nmManualAssignDays.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nmManualAssignDays.CurrencyDisplay = False
        Me.nmManualAssignDays.DisplayZero = False
        Me.nmManualAssignDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmManualAssignDays.ForeColor = System.Drawing.Color.Black
        Me.nmManualAssignDays.Location = New System.Drawing.Point(536, 484)
        Me.nmManualAssignDays.MaxValue = 100.0R
        Me.nmManualAssignDays.MinValue = 0.0R
        Me.nmManualAssignDays.Name = "nmManualAssignDays"
        Me.nmManualAssignDays.Size = New System.Drawing.Size(32, 22)
        Me.nmManualAssignDays.TabIndex = 343
        Me.nmManualAssignDays.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmManualAssignDays.Value = CType(0, Long)
        '
        'lblRestrictionRemoveAfter
        '
        Me.lblRestrictionRemoveAfter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        lblRestrictionRemoveAfter_Appearance.BackColor = System.Drawing.Color.White
        lblRestrictionRemoveAfter_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        lblRestrictionRemoveAfter_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        lblRestrictionRemoveAfter_Appearance.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        lblRestrictionRemoveAfter_Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblRestrictionRemoveAfter.Appearance = lblRestrictionRemoveAfter_Appearance
        Me.lblRestrictionRemoveAfter.BackColorInternal = System.Drawing.Color.White
        Me.lblRestrictionRemoveAfter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestrictionRemoveAfter.Location = New System.Drawing.Point(440, 484)
        Me.lblRestrictionRemoveAfter.Name = "lblRestrictionRemoveAfter"
        Me.lblRestrictionRemoveAfter.Size = New System.Drawing.Size(96, 21)
        Me.lblRestrictionRemoveAfter.TabIndex = 344
        Me.lblRestrictionRemoveAfter.Text = "Remove after"
        '
        'cmbNewRestrictions
        '
        Me.cmbNewRestrictions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmbNewRestrictions_Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbNewRestrictions.Appearance = cmbNewRestrictions_Appearance
        Me.cmbNewRestrictions.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        cmbNewRestrictions_ButtonAppearance.BackColor = System.Drawing.Color.White
        cmbNewRestrictions_ButtonAppearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        cmbNewRestrictions_ButtonAppearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        cmbNewRestrictions_ButtonAppearance.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.cmbNewRestrictions.ButtonAppearance = cmbNewRestrictions_ButtonAppearance
        Me.cmbNewRestrictions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbNewRestrictions.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNewRestrictions.Location = New System.Drawing.Point(240, 480)
        Me.cmbNewRestrictions.Name = "cmbNewRestrictions"
        Me.cmbNewRestrictions.Size = New System.Drawing.Size(192, 25)
        Me.cmbNewRestrictions.TabIndex = 341
        Me.cmbNewRestrictions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        UltraLabel3_Appearance.BackColor = System.Drawing.Color.White
        UltraLabel3_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        UltraLabel3_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        UltraLabel3_Appearance.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        UltraLabel3_Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = UltraLabel3_Appearance
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(136, 488)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(96, 21)
        Me.UltraLabel3.TabIndex = 342
        Me.UltraLabel3.Text = " Restriction:"
        '
        'dtRestrictionRemove
        '
        Me.dtRestrictionRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        dtRestrictionRemove_Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtRestrictionRemove.Appearance = dtRestrictionRemove_Appearance
        Me.dtRestrictionRemove.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.dtRestrictionRemove.FormatString = "MM/dd/yyyy"
        Me.dtRestrictionRemove.Location = New System.Drawing.Point(520, 484)
        Me.dtRestrictionRemove.Name = "dtRestrictionRemove"
        Me.dtRestrictionRemove.Size = New System.Drawing.Size(104, 19)
        Me.dtRestrictionRemove.TabIndex = 347
        '
        'lblRestrictionRemoveOn
        '
        Me.lblRestrictionRemoveOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        lblRestrictionRemoveOn_Appearance.BackColor = System.Drawing.Color.White
        lblRestrictionRemoveOn_Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        lblRestrictionRemoveOn_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        lblRestrictionRemoveOn_Appearance.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        lblRestrictionRemoveOn_Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblRestrictionRemoveOn.Appearance = lblRestrictionRemoveOn_Appearance
        Me.lblRestrictionRemoveOn.BackColorInternal = System.Drawing.Color.White
        Me.lblRestrictionRemoveOn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestrictionRemoveOn.Location = New System.Drawing.Point(440, 484)
        Me.lblRestrictionRemoveOn.Name = "lblRestrictionRemoveOn"
        Me.lblRestrictionRemoveOn.Size = New System.Drawing.Size(88, 21)
        Me.lblRestrictionRemoveOn.TabIndex = 346
        Me.lblRestrictionRemoveOn.Text = "Remove on:"
        Me.lblRestrictionRemoveOn.Visible = False
        '
        'ucRestrictGroup
        '
        Me.Controls.Add(Me.dtRestrictionRemove)
        Me.Controls.Add(Me.lblRestrictionRemoveOn)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.nmManualAssignDays)
        Me.Controls.Add(Me.lblRestrictionRemoveAfter)
        Me.Controls.Add(Me.cmbNewRestrictions)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmbRestrictions)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.gridResidents)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.lblPickInmate)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UcCheck1)
        Me.Name = "ucRestrictGroup"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmManualAssignDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNewRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtRestrictionRemove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
