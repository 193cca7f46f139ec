<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFundSweep
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDepositAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Funds As libLockdown.FinancialEntityList
    Friend WithEvents gridFunds As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents chkSelectAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblFixedMonthHelp As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtBalanceDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents chkCollections As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtBalanceEnd As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDetailReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("FinancialEntityList", -1)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityVersion")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowNegativeCashDisbursements")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDRef")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryBankAccountID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneOrderID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneInterfaceResidentID")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentWristbandID")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimarySavingsBankAccountID")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ActualSavingsBankAccountID")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhotoFile")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 386110, 0, 0)
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OPUSID")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayNameID")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayLocation")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReceiptName")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateOpened")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateClosed")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityGroup")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentSubGroup")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowedUserId")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckPayTo")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercentInitial")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InitialCollectionAvgDays")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AvgBalancePayrollCollection")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashOnlySales")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectSalesTax")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectInitialPercentBill")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxRate")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxPercent")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxInPrice")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MergeEntityID")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DebtWriteOffDays")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxCollectionFundID")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax2CollectionFundID")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax3CollectionFundID")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax4CollectionFundID")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SocialSecurityID")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DOCNumber")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DriversLicense")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IndividualBondSweepChecks")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerID")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReleaseDisposition")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayrollCollectionPercent")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FederalID")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ScheduledReleaseDate")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsLANDAVELActive")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OldDebtWriteOffEnabled")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteOffReleaseDebt")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssignedUserID")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Jurisdiction")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EMType")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("District")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectionThresholdAmount")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBondFund")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinDiscretionaryBalance")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowNegativeBalance")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionDebtWriteOff")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinimumShippingBalance")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IgnoreNSFCheckDisburse")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HeldForAgency")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillingCode")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectOnRelease")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstName")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MiddleName")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastName")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SurName")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location1")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location2")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location3")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location4")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NegativePIN")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentIDString")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookingID")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Race")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Gender")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EthnicCode")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EthnicCodeInt")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Birthday")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookInDate")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Age")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeLevel")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SoundexLastName")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LedgerReference")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SavingsEnabled")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerDiemCustomerID")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhonePassword")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowMedSavingsBillCollect")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectOnlyWhileClosed")
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CallingRestriction")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CallingRestrictionDateSet")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Include", 0, Nothing, 386110, 2, 0)
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Balance", 1, Nothing, 386110, 1, 0)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 386110)
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook3 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDepositAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.gridFunds = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.ddlFundGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblSweepFundGroup = New Infragistics.Win.Misc.UltraLabel()
        Me.chkDetailReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtBalanceEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkCollections = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblFixedMonthHelp = New Infragistics.Win.Misc.UltraLabel()
        Me.dtBalanceDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkSelectAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Funds = New libLockdown.FinancialEntityList()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridFunds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.ddlFundGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDetailReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBalanceEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCollections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBalanceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance30
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(808, 527)
        Me.UltraLabel1.TabIndex = 182
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance31.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance31
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 415)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(64, 32)
        Me.UltraLabel3.TabIndex = 249
        Me.UltraLabel3.Text = "Notes:"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance32
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(100, 399)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(680, 56)
        Me.txtComment.TabIndex = 1
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance33.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance33.Image = My.Resources.Resources.check24
        Appearance33.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance33
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(92, 479)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance34.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance34
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(416, 359)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(240, 32)
        Me.UltraLabel2.TabIndex = 247
        Me.UltraLabel2.Text = "Sweep Amount:"
        '
        'lblDepositAmount
        '
        Me.lblDepositAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance35.TextHAlignAsString = "Right"
        Me.lblDepositAmount.Appearance = Appearance35
        Me.lblDepositAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepositAmount.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepositAmount.Location = New System.Drawing.Point(656, 359)
        Me.lblDepositAmount.Name = "lblDepositAmount"
        Me.lblDepositAmount.Size = New System.Drawing.Size(128, 32)
        Me.lblDepositAmount.TabIndex = 248
        Me.lblDepositAmount.Text = "$0.00"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance36.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance36.Image = My.Resources.Resources.help2_24
        Appearance36.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance36
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(256, 479)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 246
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance38.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance38.Image = My.Resources.Resources.delete24
        Appearance38.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance38
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(420, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridFunds
        '
        Me.gridFunds.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridFunds.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance37.BackColor = System.Drawing.Color.White
        Me.gridFunds.DisplayLayout.Appearance = Appearance37
        Me.gridFunds.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn16.Header.VisiblePosition = 92
        UltraGridColumn1.Header.VisiblePosition = 24
        UltraGridColumn17.Header.VisiblePosition = 97
        UltraGridColumn18.Header.VisiblePosition = 31
        UltraGridColumn19.Header.VisiblePosition = 29
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 74
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn20.Header.VisiblePosition = 13
        UltraGridColumn21.Header.VisiblePosition = 55
        UltraGridColumn22.Header.VisiblePosition = 2
        UltraGridColumn23.Width = 591
        UltraGridColumn24.Header.VisiblePosition = 28
        UltraGridColumn25.Header.VisiblePosition = 62
        UltraGridColumn26.Header.VisiblePosition = 35
        UltraGridColumn27.Header.VisiblePosition = 37
        UltraGridColumn28.Header.VisiblePosition = 78
        UltraGridColumn29.Header.VisiblePosition = 65
        UltraGridColumn30.Header.VisiblePosition = 50
        UltraGridColumn31.Header.VisiblePosition = 9
        UltraGridColumn32.Header.VisiblePosition = 44
        UltraGridColumn5.Header.VisiblePosition = 95
        UltraGridColumn33.Header.VisiblePosition = 40
        UltraGridColumn34.Header.VisiblePosition = 63
        UltraGridColumn35.Header.VisiblePosition = 64
        UltraGridColumn36.Header.VisiblePosition = 47
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.Width = 169
        UltraGridColumn37.Header.VisiblePosition = 77
        UltraGridColumn38.Header.VisiblePosition = 36
        UltraGridColumn39.Header.VisiblePosition = 42
        UltraGridColumn40.Header.VisiblePosition = 85
        UltraGridColumn40.Hidden = True
        UltraGridColumn40.Width = 119
        UltraGridColumn41.Header.VisiblePosition = 57
        UltraGridColumn42.Header.VisiblePosition = 17
        UltraGridColumn43.Header.VisiblePosition = 32
        UltraGridColumn44.Header.VisiblePosition = 96
        UltraGridColumn45.Header.VisiblePosition = 56
        UltraGridColumn46.Header.VisiblePosition = 70
        UltraGridColumn47.Header.VisiblePosition = 30
        UltraGridColumn48.Header.VisiblePosition = 86
        UltraGridColumn49.Header.VisiblePosition = 49
        UltraGridColumn50.Header.VisiblePosition = 98
        UltraGridColumn51.Header.VisiblePosition = 3
        UltraGridColumn52.Header.VisiblePosition = 12
        UltraGridColumn53.Header.VisiblePosition = 93
        UltraGridColumn54.Header.VisiblePosition = 84
        UltraGridColumn55.Header.VisiblePosition = 11
        UltraGridColumn56.Header.VisiblePosition = 54
        UltraGridColumn57.Header.VisiblePosition = 20
        UltraGridColumn58.Header.VisiblePosition = 38
        UltraGridColumn59.Header.VisiblePosition = 72
        UltraGridColumn60.Header.VisiblePosition = 18
        UltraGridColumn61.Header.VisiblePosition = 22
        UltraGridColumn62.Header.VisiblePosition = 43
        UltraGridColumn63.Header.VisiblePosition = 51
        UltraGridColumn64.Header.VisiblePosition = 25
        UltraGridColumn65.Header.VisiblePosition = 19
        UltraGridColumn66.Header.VisiblePosition = 59
        UltraGridColumn67.Header.VisiblePosition = 79
        UltraGridColumn68.Header.VisiblePosition = 90
        UltraGridColumn69.Header.VisiblePosition = 41
        UltraGridColumn70.Header.VisiblePosition = 60
        UltraGridColumn71.Header.VisiblePosition = 91
        UltraGridColumn72.Header.VisiblePosition = 39
        UltraGridColumn73.Header.VisiblePosition = 67
        UltraGridColumn74.Header.VisiblePosition = 14
        UltraGridColumn75.Header.VisiblePosition = 8
        UltraGridColumn76.Header.VisiblePosition = 5
        UltraGridColumn77.Header.VisiblePosition = 58
        UltraGridColumn78.Header.VisiblePosition = 68
        UltraGridColumn79.Header.VisiblePosition = 71
        UltraGridColumn6.Header.VisiblePosition = 83
        UltraGridColumn7.Header.VisiblePosition = 82
        UltraGridColumn8.Header.VisiblePosition = 61
        UltraGridColumn9.Header.VisiblePosition = 46
        UltraGridColumn10.Header.VisiblePosition = 33
        UltraGridColumn11.Header.VisiblePosition = 69
        UltraGridColumn12.Header.VisiblePosition = 27
        UltraGridColumn13.Header.VisiblePosition = 66
        UltraGridColumn80.Header.VisiblePosition = 80
        UltraGridColumn81.Header.VisiblePosition = 26
        UltraGridColumn82.Header.VisiblePosition = 6
        UltraGridColumn83.Header.VisiblePosition = 52
        UltraGridColumn84.Header.VisiblePosition = 21
        UltraGridColumn85.Header.VisiblePosition = 15
        UltraGridColumn86.Header.VisiblePosition = 87
        UltraGridColumn87.Header.VisiblePosition = 34
        UltraGridColumn88.Header.VisiblePosition = 94
        UltraGridColumn89.Header.VisiblePosition = 81
        UltraGridColumn90.Header.VisiblePosition = 73
        UltraGridColumn91.Header.VisiblePosition = 75
        UltraGridColumn92.Header.VisiblePosition = 48
        UltraGridColumn93.Header.VisiblePosition = 88
        UltraGridColumn94.Header.VisiblePosition = 0
        UltraGridColumn95.Header.VisiblePosition = 89
        UltraGridColumn96.Header.VisiblePosition = 99
        UltraGridColumn97.Header.VisiblePosition = 16
        UltraGridColumn98.Header.VisiblePosition = 100
        UltraGridColumn99.Header.VisiblePosition = 101
        UltraGridColumn100.Header.VisiblePosition = 45
        UltraGridColumn100.Hidden = True
        UltraGridColumn101.Header.VisiblePosition = 53
        UltraGridColumn101.Hidden = True
        UltraGridColumn102.Header.VisiblePosition = 76
        UltraGridColumn102.Hidden = True
        UltraGridColumn103.Header.VisiblePosition = 7
        UltraGridColumn104.Header.VisiblePosition = 23
        UltraGridColumn14.MaxWidth = 50
        UltraGridColumn14.MinWidth = 50
        UltraGridColumn14.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn14.Width = 50
        Appearance12.TextHAlignAsString = "Right"
        UltraGridColumn15.CellAppearance = Appearance12
        UltraGridColumn15.DataType = GetType(Double)
        UltraGridColumn15.Format = "$ ######0.00"
        UltraGridColumn15.MaskInput = ""
        UltraGridColumn15.MaxWidth = 100
        UltraGridColumn15.MinWidth = 100
        UltraGridColumn15.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn16, UltraGridColumn1, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn5, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100, UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104, UltraGridColumn14, UltraGridColumn15})
        UltraGridGroup1.Header.Caption = "Funds"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridFunds.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridFunds.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.PreloadRows
        Me.gridFunds.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridFunds.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridFunds.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridFunds.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Me.gridFunds.DisplayLayout.Override.CardAreaAppearance = Appearance15
        Me.gridFunds.DisplayLayout.Override.CellPadding = 0
        Me.gridFunds.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.SmartVisible
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.White
        Appearance14.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance14.TextHAlignAsString = "Center"
        Me.gridFunds.DisplayLayout.Override.HeaderAppearance = Appearance14
        Me.gridFunds.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridFunds.DisplayLayout.Override.RowAlternateAppearance = Appearance27
        Appearance13.BorderColor = System.Drawing.Color.LightGray
        Appearance13.TextVAlignAsString = "Middle"
        Me.gridFunds.DisplayLayout.Override.RowAppearance = Appearance13
        Me.gridFunds.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance9.BorderColor = System.Drawing.Color.Black
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.gridFunds.DisplayLayout.Override.SelectedRowAppearance = Appearance9
        Me.gridFunds.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridFunds.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridFunds.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridFunds.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook3.Appearance = Appearance20
        Me.gridFunds.DisplayLayout.ScrollBarLook = ScrollBarLook3
        Me.gridFunds.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridFunds.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridFunds.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridFunds.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridFunds.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridFunds.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridFunds.Location = New System.Drawing.Point(24, 92)
        Me.gridFunds.Name = "gridFunds"
        Me.gridFunds.Size = New System.Drawing.Size(760, 260)
        Me.gridFunds.TabIndex = 0
        Me.gridFunds.TabStop = False
        Me.gridFunds.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.ddlFundGroup)
        Me.Fill_Panel.Controls.Add(Me.lblSweepFundGroup)
        Me.Fill_Panel.Controls.Add(Me.chkDetailReport)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.dtBalanceEnd)
        Me.Fill_Panel.Controls.Add(Me.chkCollections)
        Me.Fill_Panel.Controls.Add(Me.lblFixedMonthHelp)
        Me.Fill_Panel.Controls.Add(Me.dtBalanceDate)
        Me.Fill_Panel.Controls.Add(Me.cmbBankAccount)
        Me.Fill_Panel.Controls.Add(Me.chkSelectAll)
        Me.Fill_Panel.Controls.Add(Me.lblDepositAmount)
        Me.Fill_Panel.Controls.Add(Me.gridFunds)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.txtComment)
        Me.Fill_Panel.Controls.Add(Me.cmdSave)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(808, 527)
        Me.Fill_Panel.TabIndex = 250
        '
        'ddlFundGroup
        '
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.ddlFundGroup.Appearance = Appearance41
        Me.ddlFundGroup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Top
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Me.ddlFundGroup.ButtonAppearance = Appearance10
        Me.ddlFundGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.ddlFundGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddlFundGroup.Location = New System.Drawing.Point(206, 9)
        Me.ddlFundGroup.Name = "ddlFundGroup"
        Me.ddlFundGroup.Size = New System.Drawing.Size(258, 22)
        Me.ddlFundGroup.TabIndex = 475
        Me.ddlFundGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSweepFundGroup
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSweepFundGroup.Appearance = Appearance17
        Me.lblSweepFundGroup.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSweepFundGroup.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSweepFundGroup.Location = New System.Drawing.Point(24, 10)
        Me.lblSweepFundGroup.Name = "lblSweepFundGroup"
        Me.lblSweepFundGroup.Size = New System.Drawing.Size(176, 24)
        Me.lblSweepFundGroup.TabIndex = 474
        Me.lblSweepFundGroup.Text = "Sweep Funds For:"
        '
        'chkDetailReport
        '
        Me.chkDetailReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.FontData.SizeInPoints = 9.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDetailReport.Appearance = Appearance8
        Me.chkDetailReport.BackColor = System.Drawing.Color.White
        Me.chkDetailReport.BackColorInternal = System.Drawing.Color.White
        Me.chkDetailReport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDetailReport.Location = New System.Drawing.Point(664, 71)
        Me.chkDetailReport.Name = "chkDetailReport"
        Me.chkDetailReport.Size = New System.Drawing.Size(112, 16)
        Me.chkDetailReport.TabIndex = 473
        Me.chkDetailReport.Text = "Detail Reports"
        '
        'UltraLabel4
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Appearance28.TextHAlignAsString = "Left"
        Appearance28.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance28
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(328, 63)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel4.Size = New System.Drawing.Size(24, 22)
        Me.UltraLabel4.TabIndex = 472
        Me.UltraLabel4.Text = "to"
        Me.UltraLabel4.Visible = False
        '
        'dtBalanceEnd
        '
        Me.dtBalanceEnd.AllowNull = False
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtBalanceEnd.Appearance = Appearance1
        Me.dtBalanceEnd.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtBalanceEnd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.SystemColors.Control
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Top
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Me.dtBalanceEnd.DateButtonAppearance = Appearance40
        Me.dtBalanceEnd.DateButtons.Add(DateButton3)
        Appearance11.BackColor = System.Drawing.Color.White
        Me.dtBalanceEnd.DropDownAppearance = Appearance11
        Me.dtBalanceEnd.Format = "MM/dd/yyyy"
        Me.dtBalanceEnd.Location = New System.Drawing.Point(360, 63)
        Me.dtBalanceEnd.Name = "dtBalanceEnd"
        Me.dtBalanceEnd.NonAutoSizeHeight = 23
        Me.dtBalanceEnd.Size = New System.Drawing.Size(104, 21)
        Me.dtBalanceEnd.TabIndex = 471
        Me.dtBalanceEnd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtBalanceEnd.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        Me.dtBalanceEnd.Visible = False
        '
        'chkCollections
        '
        Me.chkCollections.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 9.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCollections.Appearance = Appearance19
        Me.chkCollections.BackColor = System.Drawing.Color.White
        Me.chkCollections.BackColorInternal = System.Drawing.Color.White
        Me.chkCollections.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCollections.Location = New System.Drawing.Point(664, 39)
        Me.chkCollections.Name = "chkCollections"
        Me.chkCollections.Size = New System.Drawing.Size(112, 16)
        Me.chkCollections.TabIndex = 470
        Me.chkCollections.Text = "Collections"
        '
        'lblFixedMonthHelp
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Appearance23.TextHAlignAsString = "Left"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lblFixedMonthHelp.Appearance = Appearance23
        Me.lblFixedMonthHelp.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFixedMonthHelp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFixedMonthHelp.Location = New System.Drawing.Point(264, 39)
        Me.lblFixedMonthHelp.Name = "lblFixedMonthHelp"
        Me.lblFixedMonthHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFixedMonthHelp.Size = New System.Drawing.Size(88, 22)
        Me.lblFixedMonthHelp.TabIndex = 469
        Me.lblFixedMonthHelp.Text = "Balance Date:"
        Me.lblFixedMonthHelp.Visible = False
        '
        'dtBalanceDate
        '
        Me.dtBalanceDate.AllowNull = False
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtBalanceDate.Appearance = Appearance2
        Me.dtBalanceDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtBalanceDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.SystemColors.Control
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Top
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Me.dtBalanceDate.DateButtonAppearance = Appearance39
        Me.dtBalanceDate.DateButtons.Add(DateButton4)
        Appearance3.BackColor = System.Drawing.Color.White
        Me.dtBalanceDate.DropDownAppearance = Appearance3
        Me.dtBalanceDate.Format = "MM/dd/yyyy"
        Me.dtBalanceDate.Location = New System.Drawing.Point(360, 39)
        Me.dtBalanceDate.Name = "dtBalanceDate"
        Me.dtBalanceDate.NonAutoSizeHeight = 23
        Me.dtBalanceDate.Size = New System.Drawing.Size(104, 21)
        Me.dtBalanceDate.TabIndex = 341
        Me.dtBalanceDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtBalanceDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        Me.dtBalanceDate.Visible = False
        '
        'cmbBankAccount
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance4
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Top
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Me.cmbBankAccount.ButtonAppearance = Appearance5
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(24, 47)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 340
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbBankAccount.Visible = False
        '
        'chkSelectAll
        '
        Me.chkSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 9.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSelectAll.Appearance = Appearance25
        Me.chkSelectAll.BackColor = System.Drawing.Color.White
        Me.chkSelectAll.BackColorInternal = System.Drawing.Color.White
        Me.chkSelectAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSelectAll.Location = New System.Drawing.Point(664, 55)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(112, 16)
        Me.chkSelectAll.TabIndex = 325
        Me.chkSelectAll.Text = "Select All"
        '
        'Funds
        '
        Me.Funds.DBSaveReload = True
        '
        'ucFundSweep
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucFundSweep"
        Me.Size = New System.Drawing.Size(808, 527)
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridFunds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.ddlFundGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDetailReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBalanceEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCollections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBalanceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ddlFundGroup As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblSweepFundGroup As Infragistics.Win.Misc.UltraLabel
End Class
