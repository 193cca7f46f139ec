<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucGroupPay
    Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "
    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbRestrictions As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UcBill1 As appLockdown.ucBill
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridResidents As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Residents As libLockdown.FinancialEntityList
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPickInmate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UcAccountFind1 As appLockdown.ucAccountFind
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcCheck1 As appLockdown.ucCheck
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox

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
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("FinancialEntityList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityVersion")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID", -1, Nothing, -2076905733, 0, 0)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowNegativeCashDisbursements")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDRef")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryBankAccountID")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneOrderID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneInterfaceResidentID")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentWristbandID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimarySavingsBankAccountID")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ActualSavingsBankAccountID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhotoFile")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, -2076905733, 3, 0)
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
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentIDString", -1, Nothing, -2076905733, 2, 0)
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
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Delete", 0, Nothing, -2076905733, 1, 0)
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Residents", -2076905733)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucGroupPay))
        Dim FinancialEntity3 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
        Dim FinancialEntity4 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbRestrictions = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblPickInmate = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridResidents = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Residents = New libLockdown.FinancialEntityList()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UcBill1 = New appLockdown.ucBill()
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.UcCheck1 = New appLockdown.ucCheck()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(32, 48)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel1.TabIndex = 339
        Me.UltraLabel1.Text = "Pay Group:"
        '
        'cmbRestrictions
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRestrictions.Appearance = Appearance2
        Me.cmbRestrictions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbRestrictions.ButtonAppearance = Appearance3
        Me.cmbRestrictions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbRestrictions.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.cmbRestrictions.Location = New System.Drawing.Point(184, 48)
        Me.cmbRestrictions.Name = "cmbRestrictions"
        Me.cmbRestrictions.Size = New System.Drawing.Size(368, 22)
        Me.cmbRestrictions.TabIndex = 1
        Me.cmbRestrictions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance4
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(16, 600)
        Me.UltraLabel4.TabIndex = 336
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance5.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance5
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
        'lblPickInmate
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPickInmate.Appearance = Appearance6
        Me.lblPickInmate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPickInmate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPickInmate.Location = New System.Drawing.Point(32, 24)
        Me.lblPickInmate.Name = "lblPickInmate"
        Me.lblPickInmate.Size = New System.Drawing.Size(152, 24)
        Me.lblPickInmate.TabIndex = 333
        Me.lblPickInmate.Text = "Pay Resident:"
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance7.Image = Global.appLockdown.My.Resources.Resources.delete2_24
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDelete.Appearance = Appearance7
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
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance8.Image = Global.appLockdown.My.Resources.Resources.check24
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance8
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
        'UltraLabel2
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance9
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel2.TabIndex = 330
        '
        'gridResidents
        '
        Me.gridResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridResidents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridResidents.DataSource = Me.Residents
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.gridResidents.DisplayLayout.Appearance = Appearance10
        Me.gridResidents.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 271
        UltraGridColumn3.Header.VisiblePosition = 5
        UltraGridColumn4.Header.VisiblePosition = 7
        UltraGridColumn5.Header.VisiblePosition = 28
        UltraGridColumn6.Header.VisiblePosition = 10
        UltraGridColumn7.Header.VisiblePosition = 12
        UltraGridColumn8.Header.VisiblePosition = 14
        UltraGridColumn9.Header.VisiblePosition = 16
        UltraGridColumn10.Header.VisiblePosition = 18
        UltraGridColumn11.Header.VisiblePosition = 3
        UltraGridColumn12.Width = 379
        UltraGridColumn13.Header.VisiblePosition = 30
        UltraGridColumn13.Width = 18
        UltraGridColumn14.Header.VisiblePosition = 24
        UltraGridColumn15.Header.VisiblePosition = 17
        UltraGridColumn16.Header.VisiblePosition = 23
        UltraGridColumn17.Header.VisiblePosition = 19
        UltraGridColumn18.Header.VisiblePosition = 41
        UltraGridColumn19.Header.VisiblePosition = 85
        UltraGridColumn19.Width = 18
        UltraGridColumn20.Header.VisiblePosition = 60
        UltraGridColumn20.Width = 17
        UltraGridColumn21.Header.VisiblePosition = 50
        UltraGridColumn21.Width = 17
        UltraGridColumn22.Header.VisiblePosition = 20
        UltraGridColumn22.Width = 18
        UltraGridColumn23.Header.VisiblePosition = 36
        UltraGridColumn23.Width = 14
        UltraGridColumn24.Header.VisiblePosition = 94
        UltraGridColumn25.Header.VisiblePosition = 26
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.Width = 207
        UltraGridColumn26.Header.VisiblePosition = 45
        UltraGridColumn27.Header.VisiblePosition = 58
        UltraGridColumn27.Width = 18
        UltraGridColumn28.Header.VisiblePosition = 49
        UltraGridColumn28.Width = 16
        UltraGridColumn29.Header.VisiblePosition = 51
        UltraGridColumn30.Header.VisiblePosition = 39
        UltraGridColumn31.Header.VisiblePosition = 42
        UltraGridColumn32.Header.VisiblePosition = 62
        UltraGridColumn32.Width = 15
        UltraGridColumn33.Header.VisiblePosition = 53
        UltraGridColumn33.Width = 17
        UltraGridColumn34.Header.VisiblePosition = 11
        UltraGridColumn35.Header.VisiblePosition = 46
        UltraGridColumn36.Header.VisiblePosition = 93
        UltraGridColumn37.Header.VisiblePosition = 38
        UltraGridColumn38.Header.VisiblePosition = 47
        UltraGridColumn39.Header.VisiblePosition = 83
        UltraGridColumn40.Header.VisiblePosition = 64
        UltraGridColumn41.Header.VisiblePosition = 34
        UltraGridColumn42.Header.VisiblePosition = 54
        UltraGridColumn43.Header.VisiblePosition = 56
        UltraGridColumn44.Header.VisiblePosition = 59
        UltraGridColumn45.Header.VisiblePosition = 87
        UltraGridColumn46.Header.VisiblePosition = 61
        UltraGridColumn47.Header.VisiblePosition = 31
        UltraGridColumn48.Header.VisiblePosition = 40
        UltraGridColumn49.Header.VisiblePosition = 25
        UltraGridColumn50.Header.VisiblePosition = 65
        UltraGridColumn51.Header.VisiblePosition = 69
        UltraGridColumn52.Header.VisiblePosition = 70
        UltraGridColumn53.Header.VisiblePosition = 71
        UltraGridColumn54.Header.VisiblePosition = 73
        UltraGridColumn55.Header.VisiblePosition = 75
        UltraGridColumn56.Header.VisiblePosition = 77
        UltraGridColumn57.Header.VisiblePosition = 79
        UltraGridColumn58.Header.VisiblePosition = 81
        UltraGridColumn59.Header.VisiblePosition = 84
        UltraGridColumn60.Header.VisiblePosition = 86
        UltraGridColumn61.Header.VisiblePosition = 88
        UltraGridColumn62.Header.VisiblePosition = 89
        UltraGridColumn63.Header.VisiblePosition = 66
        UltraGridColumn64.Header.VisiblePosition = 78
        UltraGridColumn65.Header.VisiblePosition = 27
        UltraGridColumn66.Header.VisiblePosition = 48
        UltraGridColumn67.Header.VisiblePosition = 95
        UltraGridColumn68.Header.VisiblePosition = 13
        UltraGridColumn69.Header.VisiblePosition = 96
        UltraGridColumn70.Header.VisiblePosition = 97
        UltraGridColumn71.Header.VisiblePosition = 98
        UltraGridColumn72.Header.VisiblePosition = 99
        UltraGridColumn73.Header.VisiblePosition = 92
        UltraGridColumn73.Width = 18
        UltraGridColumn74.Header.VisiblePosition = 91
        UltraGridColumn74.Width = 18
        UltraGridColumn75.Header.VisiblePosition = 55
        UltraGridColumn75.Width = 18
        UltraGridColumn76.Header.VisiblePosition = 43
        UltraGridColumn76.Width = 18
        UltraGridColumn77.Header.VisiblePosition = 32
        UltraGridColumn77.Width = 18
        UltraGridColumn78.Header.VisiblePosition = 67
        UltraGridColumn78.Width = 18
        UltraGridColumn79.Header.VisiblePosition = 29
        UltraGridColumn79.Width = 18
        UltraGridColumn80.Header.VisiblePosition = 63
        UltraGridColumn80.Width = 18
        UltraGridColumn81.Header.VisiblePosition = 100
        UltraGridColumn82.Header.Caption = "ID"
        UltraGridColumn82.Width = 113
        UltraGridColumn83.Header.VisiblePosition = 8
        UltraGridColumn83.Width = 11
        UltraGridColumn84.Header.VisiblePosition = 52
        UltraGridColumn84.Width = 18
        UltraGridColumn85.Header.VisiblePosition = 22
        UltraGridColumn85.Width = 18
        UltraGridColumn86.Header.VisiblePosition = 21
        UltraGridColumn87.Header.VisiblePosition = 101
        UltraGridColumn88.Header.VisiblePosition = 35
        UltraGridColumn88.Width = 17
        UltraGridColumn89.Header.VisiblePosition = 80
        UltraGridColumn90.Header.VisiblePosition = 90
        UltraGridColumn91.Header.VisiblePosition = 72
        UltraGridColumn92.Header.VisiblePosition = 74
        UltraGridColumn92.Width = 20
        UltraGridColumn93.Header.VisiblePosition = 44
        UltraGridColumn93.Width = 19
        UltraGridColumn94.Header.VisiblePosition = 68
        UltraGridColumn95.Header.VisiblePosition = 37
        UltraGridColumn96.Header.VisiblePosition = 76
        UltraGridColumn97.Header.VisiblePosition = 102
        UltraGridColumn98.Header.VisiblePosition = 103
        UltraGridColumn99.Header.VisiblePosition = 57
        UltraGridColumn99.Width = 11
        UltraGridColumn100.Header.VisiblePosition = 33
        UltraGridColumn100.Width = 17
        UltraGridColumn101.Header.VisiblePosition = 82
        UltraGridColumn101.Width = 17
        UltraGridColumn102.Header.VisiblePosition = 9
        UltraGridColumn103.Header.VisiblePosition = 15
        UltraGridColumn104.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn104.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance11.Image = Global.appLockdown.My.Resources.Resources.delete2_24
        UltraGridColumn104.CellButtonAppearance = Appearance11
        UltraGridColumn104.Header.Caption = ""
        UltraGridColumn104.MaxWidth = 25
        UltraGridColumn104.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn104.TabStop = False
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
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.gridResidents.DisplayLayout.Override.CardAreaAppearance = Appearance12
        Me.gridResidents.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridResidents.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 10.0!
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridResidents.DisplayLayout.Override.HeaderAppearance = Appearance13
        Me.gridResidents.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.gridResidents.DisplayLayout.Override.RowSelectorAppearance = Appearance14
        Me.gridResidents.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.BackColor = System.Drawing.Color.CornflowerBlue
        Me.gridResidents.DisplayLayout.Override.SelectedRowAppearance = Appearance15
        Me.gridResidents.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridResidents.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridResidents.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridResidents.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridResidents.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridResidents.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridResidents.Location = New System.Drawing.Point(24, 88)
        Me.gridResidents.Name = "gridResidents"
        Me.gridResidents.Size = New System.Drawing.Size(514, 240)
        Me.gridResidents.TabIndex = 331
        Me.gridResidents.TabStop = False
        Me.gridResidents.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResidents.Visible = False
        '
        'Residents
        '
        Me.Residents.DBSaveReload = True
        '
        'picSearch
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picSearch.Appearance = Appearance16
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = resources.GetObject("picSearch.Image")
        Me.picSearch.Location = New System.Drawing.Point(554, 27)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 341
        '
        'UcBill1
        '
        Me.UcBill1.Amount = CType(0, Long)
        Me.UcBill1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UcBill1.BackColor = System.Drawing.SystemColors.Control
        Me.UcBill1.Comment = ""
        FinancialEntity3.AllowedUserId = 0
        FinancialEntity3.AllowMedSavingsBillCollect = False
        FinancialEntity3.AllowNegativeBalance = False
        FinancialEntity3.AllowNegativeCashDisbursements = False
        FinancialEntity3.AssignedUserID = 0
        FinancialEntity3.AutoTransactionDebtWriteOff = False
        FinancialEntity3.AvgBalancePayrollCollection = False
        FinancialEntity3.BillingCode = ""
        FinancialEntity3.Birthday = New Date(1800, 1, 1, 0, 0, 0, 0)
        FinancialEntity3.BookInDate = New Date(2017, 10, 3, 10, 40, 52, 936)
        FinancialEntity3.BookingID = "0"
        FinancialEntity3.CashOnlySales = False
        FinancialEntity3.CheckPayTo = ""
        FinancialEntity3.CollectInitialPercentBill = False
        FinancialEntity3.CollectionThresholdAmount = 0
        FinancialEntity3.CollectOnlyWhileClosed = False
        FinancialEntity3.CollectOnRelease = True
        FinancialEntity3.CollectPercent = 100
        FinancialEntity3.CollectPercentInitial = 100
        FinancialEntity3.CollectPriority = 1
        FinancialEntity3.CollectSalesTax = False
        FinancialEntity3.Comment = ""
        FinancialEntity3.CustomerID = 0
        FinancialEntity3.DateClosed = New Date(2017, 10, 3, 10, 40, 52, 935)
        FinancialEntity3.DateOpened = New Date(2017, 10, 3, 10, 40, 52, 935)
        FinancialEntity3.DBSaveReload = True
        FinancialEntity3.DebtWriteOffDays = 0
        FinancialEntity3.District = ""
        FinancialEntity3.DOCNumber = ""
        FinancialEntity3.DriversLicense = ""
        FinancialEntity3.EMType = ""
        FinancialEntity3.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Unspecified
        FinancialEntity3.EthnicCode = libLockdown.FinancialEntity.EthnicGroupEnum.Unspecified
        FinancialEntity3.EthnicCodeInt = 0
        FinancialEntity3.FederalID = ""
        FinancialEntity3.FirstName = ""
        FinancialEntity3.FundGroupID = 0
        FinancialEntity3.Gender = "M"
        FinancialEntity3.GUIDRef = New System.Guid("a7419241-609c-46ee-8c9d-39b877ffeee7")
        FinancialEntity3.HeldForAgency = ""
        FinancialEntity3.IgnoreNSFCheckDisburse = False
        FinancialEntity3.IndividualBondSweepChecks = False
        FinancialEntity3.InitialCollectionAvgDays = 1
        FinancialEntity3.InventoryID = 0
        FinancialEntity3.IsActive = True
        FinancialEntity3.IsBondFund = False
        FinancialEntity3.IsLANDAVELActive = False
        FinancialEntity3.Jurisdiction = ""
        FinancialEntity3.LastName = ""
        FinancialEntity3.Location1 = ""
        FinancialEntity3.Location2 = ""
        FinancialEntity3.Location3 = ""
        FinancialEntity3.Location4 = ""
        FinancialEntity3.MergeEntityID = CType(0, Long)
        FinancialEntity3.MiddleName = ""
        FinancialEntity3.MinDiscretionaryBalance = 0
        FinancialEntity3.MinimumShippingBalance = CType(0, Long)
        FinancialEntity3.Name = ","
        FinancialEntity3.NegativePIN = 0
        FinancialEntity3.OldDebtWriteOffEnabled = True
        FinancialEntity3.OPUSID = ""
        FinancialEntity3.PayrollCollectionPercent = 100
        FinancialEntity3.PerDiemCustomerID = 0
        FinancialEntity3.PhoneOrderID = ""
        FinancialEntity3.PhonePassword = 0
        FinancialEntity3.PhotoFile = ""
        FinancialEntity3.PrimaryBankAccountID = 0
        FinancialEntity3.PrimarySavingsBankAccountID = 0
        FinancialEntity3.PrivilegeLevel = CType(5, Long)
        FinancialEntity3.Race = ""
        FinancialEntity3.ReleaseDisposition = ""
        FinancialEntity3.ResidentIDString = "0"
        FinancialEntity3.ResidentSubGroup = libLockdown.FinancialEntity.ResidentSubGroups.None
        FinancialEntity3.SalesTaxInPrice = False
        FinancialEntity3.SalesTaxPercent = 0R
        FinancialEntity3.SalesTaxRate = 0
        FinancialEntity3.SavingsEnabled = False
        FinancialEntity3.ScheduledReleaseDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        FinancialEntity3.SocialSecurityID = ""
        FinancialEntity3.SurName = ""
        FinancialEntity3.Tax2CollectionFundID = 0
        FinancialEntity3.Tax3CollectionFundID = 0
        FinancialEntity3.Tax4CollectionFundID = 0
        FinancialEntity3.TaxCollectionFundID = 0
        FinancialEntity3.WriteOffReleaseDebt = False
        Me.UcBill1.Entity = FinancialEntity3
        Me.UcBill1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcBill1.Location = New System.Drawing.Point(19, 368)
        Me.UcBill1.Name = "UcBill1"
        FinancialEntity4.AllowedUserId = 0
        FinancialEntity4.AllowMedSavingsBillCollect = False
        FinancialEntity4.AllowNegativeBalance = False
        FinancialEntity4.AllowNegativeCashDisbursements = False
        FinancialEntity4.AssignedUserID = 0
        FinancialEntity4.AutoTransactionDebtWriteOff = False
        FinancialEntity4.AvgBalancePayrollCollection = False
        FinancialEntity4.BillingCode = ""
        FinancialEntity4.Birthday = New Date(1800, 1, 1, 0, 0, 0, 0)
        FinancialEntity4.BookInDate = New Date(2021, 5, 19, 8, 47, 37, 628)
        FinancialEntity4.BookingID = "0"
        FinancialEntity4.CashOnlySales = False
        FinancialEntity4.CheckPayTo = ""
        FinancialEntity4.CollectInitialPercentBill = False
        FinancialEntity4.CollectionThresholdAmount = 0
        FinancialEntity4.CollectOnlyWhileClosed = False
        FinancialEntity4.CollectOnRelease = True
        FinancialEntity4.CollectPercent = 100
        FinancialEntity4.CollectPercentInitial = 100
        FinancialEntity4.CollectPriority = 1
        FinancialEntity4.CollectSalesTax = False
        FinancialEntity4.Comment = ""
        FinancialEntity4.CustomerID = 0
        FinancialEntity4.DateClosed = New Date(2021, 5, 19, 8, 47, 37, 621)
        FinancialEntity4.DateOpened = New Date(2021, 5, 19, 8, 47, 37, 621)
        FinancialEntity4.DBSaveReload = True
        FinancialEntity4.DebtWriteOffDays = 0
        FinancialEntity4.District = ""
        FinancialEntity4.DOCNumber = ""
        FinancialEntity4.DriversLicense = ""
        FinancialEntity4.EMType = ""
        FinancialEntity4.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Unspecified
        FinancialEntity4.EthnicCode = libLockdown.FinancialEntity.EthnicGroupEnum.Unspecified
        FinancialEntity4.EthnicCodeInt = 0
        FinancialEntity4.FederalID = ""
        FinancialEntity4.FirstName = ""
        FinancialEntity4.FundGroupID = 0
        FinancialEntity4.Gender = "M"
        FinancialEntity4.GUIDRef = New System.Guid("ae5b981b-1417-43ba-9a40-21d43a836591")
        FinancialEntity4.HeldForAgency = ""
        FinancialEntity4.IgnoreNSFCheckDisburse = False
        FinancialEntity4.IndividualBondSweepChecks = False
        FinancialEntity4.InitialCollectionAvgDays = 1
        FinancialEntity4.InventoryID = 0
        FinancialEntity4.IsActive = True
        FinancialEntity4.IsBondFund = False
        FinancialEntity4.IsLANDAVELActive = False
        FinancialEntity4.Jurisdiction = ""
        FinancialEntity4.LastName = ""
        FinancialEntity4.Location1 = ""
        FinancialEntity4.Location2 = ""
        FinancialEntity4.Location3 = ""
        FinancialEntity4.Location4 = ""
        FinancialEntity4.MergeEntityID = CType(0, Long)
        FinancialEntity4.MiddleName = ""
        FinancialEntity4.MinDiscretionaryBalance = 0
        FinancialEntity4.MinimumShippingBalance = CType(0, Long)
        FinancialEntity4.Name = ""
        FinancialEntity4.NegativePIN = 0
        FinancialEntity4.OldDebtWriteOffEnabled = True
        FinancialEntity4.OPUSID = ""
        FinancialEntity4.PayrollCollectionPercent = 100
        FinancialEntity4.PerDiemCustomerID = 0
        FinancialEntity4.PhoneOrderID = ""
        FinancialEntity4.PhonePassword = 0
        FinancialEntity4.PhotoFile = ""
        FinancialEntity4.PrimaryBankAccountID = 0
        FinancialEntity4.PrimarySavingsBankAccountID = 0
        FinancialEntity4.PrivilegeLevel = CType(5, Long)
        FinancialEntity4.Race = ""
        FinancialEntity4.ReleaseDisposition = ""
        FinancialEntity4.ResidentIDString = "0"
        FinancialEntity4.ResidentSubGroup = libLockdown.FinancialEntity.ResidentSubGroups.None
        FinancialEntity4.SalesTaxInPrice = False
        FinancialEntity4.SalesTaxPercent = 0R
        FinancialEntity4.SalesTaxRate = 0
        FinancialEntity4.SavingsEnabled = False
        FinancialEntity4.ScheduledReleaseDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        FinancialEntity4.SocialSecurityID = ""
        FinancialEntity4.SurName = ""
        FinancialEntity4.Tax2CollectionFundID = 0
        FinancialEntity4.Tax3CollectionFundID = 0
        FinancialEntity4.Tax4CollectionFundID = 0
        FinancialEntity4.TaxCollectionFundID = 0
        FinancialEntity4.WriteOffReleaseDebt = False
        Me.UcBill1.PayEntity = FinancialEntity4
        Me.UcBill1.Size = New System.Drawing.Size(776, 175)
        Me.UcBill1.TabIndex = 2
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = Appearance17
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance18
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
        Me.UcCheck1.Location = New System.Drawing.Point(52, 176)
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
        Me.UcCheck1.TabIndex = 340
        Me.UcCheck1.WindowReceipt = False
        Me.UcCheck1.ZipCode = ""
        '
        'ucGroupPay
        '
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.cmbRestrictions)
        Me.Controls.Add(Me.UcBill1)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.gridResidents)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.lblPickInmate)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UcCheck1)
        Me.Name = "ucGroupPay"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
