<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddInmateVisit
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
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents timStartup As System.Windows.Forms.Timer
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddInmateVisit))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("FinancialEntityList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxInPrice")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneOrderID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryBankAccountID")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LedgerReference")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax3CollectionFundID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateClosed")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID", -1, Nothing, 81414829, 0, 0)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MergeEntityID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SocialSecurityID")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax4CollectionFundID")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionDebtWriteOff")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectOnlyWhileClosed")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentIDString", -1, Nothing, 81414829, 2, 0)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SurName")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FederalID")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OldDebtWriteOffEnabled")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectSalesTax")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayNameID")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstName")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDRef")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxRate")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeLevel")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InitialCollectionAvgDays")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReleaseDisposition")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AvgBalancePayrollCollection")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ScheduledReleaseDate")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Birthday")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityGroup")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckPayTo")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashOnlySales")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsLANDAVELActive")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ActualSavingsBankAccountID")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location4")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location3")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location2")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location1")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HeldForAgency")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DriversLicense")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OPUSID")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinimumShippingBalance")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinDiscretionaryBalance")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentSubGroup")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookingID")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerID")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SoundexLastName")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhonePassword")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimarySavingsBankAccountID")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayLocation")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority", -1, Nothing, 81414829, 1, 0)
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercentInitial")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Race")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesTaxPercent")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReceiptName")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerDiemCustomerID")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayrollCollectionPercent")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DOCNumber")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateOpened")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastName")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowNegativeBalance")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SavingsEnabled")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IgnoreNSFCheckDisburse")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MiddleName")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBondFund")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhotoFile")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IndividualBondSweepChecks")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EthnicCode")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowNegativeCashDisbursements")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DebtWriteOffDays")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 81414829, 3, 0)
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxCollectionFundID")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax2CollectionFundID")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Age")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookInDate")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowMedSavingsBillCollect")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Gender")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowedUserId")
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Residents", 81414829)
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton
        Me.timStartup = New System.Windows.Forms.Timer(Me.components)
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.InmateList = New libLockdown.FinancialEntityList()
        Me.gridResidents = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.txtBadgeNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel
        Me.lblDelete = New Infragistics.Win.Misc.UltraLabel
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBadgeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackGround
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackGround.Appearance = Appearance1
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(650, 395)
        Me.lblBackGround.TabIndex = 174
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(360, 328)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(104, 48)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(176, 332)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 48)
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        '
        'timStartup
        '
        '
        'UltraLabel5
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Left
        Me.UltraLabel5.Appearance = Appearance12
        Me.UltraLabel5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(136, 24)
        Me.UltraLabel5.TabIndex = 320
        Me.UltraLabel5.Text = "Create Visit"
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Me.UcAccountFind1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = Appearance17
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.AutoSize = False
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.UcAccountFind1.ButtonAppearance = Appearance18
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = False
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(24, 40)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowBondSiteFunds = False
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = False
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = True
        Me.UcAccountFind1.ShowResidents = True
        Me.UcAccountFind1.ShowSiteFunds = False
        Me.UcAccountFind1.Size = New System.Drawing.Size(568, 21)
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UcAccountFind1.TabIndex = 2
        '
        'InmateList
        '
        Me.InmateList.DBSaveReload = True
        '
        'gridResidents
        '
        Me.gridResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridResidents.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridResidents.DataSource = Me.InmateList
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Me.gridResidents.DisplayLayout.Appearance = Appearance4
        UltraGridColumn1.Header.VisiblePosition = 37
        UltraGridColumn2.Header.VisiblePosition = 5
        UltraGridColumn3.Header.VisiblePosition = 7
        UltraGridColumn4.Header.VisiblePosition = 36
        UltraGridColumn4.Width = 19
        UltraGridColumn5.Header.VisiblePosition = 17
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 207
        UltraGridColumn6.Header.VisiblePosition = 10
        UltraGridColumn7.Header.VisiblePosition = 48
        UltraGridColumn7.Width = 11
        UltraGridColumn8.Header.VisiblePosition = 41
        UltraGridColumn8.Width = 17
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.Width = 263
        UltraGridColumn10.Header.VisiblePosition = 68
        UltraGridColumn11.Header.VisiblePosition = 69
        UltraGridColumn12.Header.VisiblePosition = 15
        UltraGridColumn13.Header.VisiblePosition = 18
        UltraGridColumn14.Header.VisiblePosition = 19
        UltraGridColumn15.Header.Caption = "ID"
        UltraGridColumn15.Width = 95
        UltraGridColumn16.Header.VisiblePosition = 24
        UltraGridColumn16.Width = 17
        UltraGridColumn17.Header.VisiblePosition = 34
        UltraGridColumn17.Width = 18
        UltraGridColumn18.Header.VisiblePosition = 25
        UltraGridColumn19.Header.VisiblePosition = 26
        UltraGridColumn20.Header.VisiblePosition = 8
        UltraGridColumn21.Header.VisiblePosition = 13
        UltraGridColumn22.Header.VisiblePosition = 75
        UltraGridColumn22.Width = 18
        UltraGridColumn23.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn23.Header.VisiblePosition = 22
        UltraGridColumn23.Width = 18
        UltraGridColumn24.Header.VisiblePosition = 32
        UltraGridColumn25.Header.VisiblePosition = 6
        UltraGridColumn26.Header.VisiblePosition = 76
        UltraGridColumn27.Header.VisiblePosition = 59
        UltraGridColumn28.Header.VisiblePosition = 38
        UltraGridColumn29.Header.VisiblePosition = 39
        UltraGridColumn30.Header.VisiblePosition = 42
        UltraGridColumn31.Header.VisiblePosition = 43
        UltraGridColumn32.Header.VisiblePosition = 40
        UltraGridColumn32.Width = 16
        UltraGridColumn33.Header.VisiblePosition = 28
        UltraGridColumn33.Width = 17
        UltraGridColumn34.Header.VisiblePosition = 29
        UltraGridColumn34.Width = 14
        UltraGridColumn35.Header.VisiblePosition = 49
        UltraGridColumn35.Width = 18
        UltraGridColumn36.Header.VisiblePosition = 46
        UltraGridColumn36.Width = 17
        UltraGridColumn37.Header.VisiblePosition = 50
        UltraGridColumn38.Header.VisiblePosition = 52
        UltraGridColumn39.Header.VisiblePosition = 54
        UltraGridColumn39.Width = 18
        UltraGridColumn40.Header.VisiblePosition = 21
        UltraGridColumn40.Width = 18
        UltraGridColumn41.Header.VisiblePosition = 56
        UltraGridColumn41.Width = 18
        UltraGridColumn42.Header.VisiblePosition = 23
        UltraGridColumn42.Width = 18
        UltraGridColumn43.Header.VisiblePosition = 58
        UltraGridColumn44.Header.VisiblePosition = 20
        UltraGridColumn45.Header.VisiblePosition = 60
        UltraGridColumn46.Header.VisiblePosition = 62
        UltraGridColumn47.Header.VisiblePosition = 16
        UltraGridColumn48.Header.VisiblePosition = 65
        UltraGridColumn49.Header.VisiblePosition = 67
        UltraGridColumn49.Width = 17
        UltraGridColumn50.Header.VisiblePosition = 1
        UltraGridColumn50.Width = 11
        UltraGridColumn51.Header.VisiblePosition = 70
        UltraGridColumn52.Header.VisiblePosition = 61
        UltraGridColumn52.Width = 20
        UltraGridColumn53.Header.VisiblePosition = 63
        UltraGridColumn54.Header.VisiblePosition = 73
        UltraGridColumn55.Header.VisiblePosition = 33
        UltraGridColumn56.Hidden = True
        UltraGridColumn56.Width = 15
        UltraGridColumn57.Header.VisiblePosition = 44
        UltraGridColumn58.Header.VisiblePosition = 45
        UltraGridColumn58.Width = 18
        UltraGridColumn59.Header.VisiblePosition = 31
        UltraGridColumn60.Header.VisiblePosition = 71
        UltraGridColumn60.Width = 18
        UltraGridColumn61.Header.VisiblePosition = 30
        UltraGridColumn62.Header.VisiblePosition = 77
        UltraGridColumn63.Header.VisiblePosition = 53
        UltraGridColumn64.Header.VisiblePosition = 9
        UltraGridColumn65.Header.VisiblePosition = 51
        UltraGridColumn65.Width = 17
        UltraGridColumn66.Header.VisiblePosition = 47
        UltraGridColumn66.Width = 18
        UltraGridColumn67.Header.VisiblePosition = 78
        UltraGridColumn68.Header.VisiblePosition = 57
        UltraGridColumn69.Header.VisiblePosition = 79
        UltraGridColumn70.Header.VisiblePosition = 74
        UltraGridColumn70.Width = 18
        UltraGridColumn71.Header.VisiblePosition = 64
        UltraGridColumn72.Header.VisiblePosition = 11
        UltraGridColumn72.Width = 18
        UltraGridColumn73.Header.VisiblePosition = 80
        UltraGridColumn74.Header.VisiblePosition = 81
        UltraGridColumn75.Header.VisiblePosition = 12
        UltraGridColumn76.Header.VisiblePosition = 82
        UltraGridColumn77.Header.VisiblePosition = 55
        UltraGridColumn78.TabStop = False
        UltraGridColumn78.Width = 475
        UltraGridColumn79.Header.VisiblePosition = 27
        UltraGridColumn80.Header.VisiblePosition = 83
        UltraGridColumn81.Header.VisiblePosition = 84
        UltraGridColumn82.Header.VisiblePosition = 72
        UltraGridColumn83.Header.VisiblePosition = 66
        UltraGridColumn84.Header.VisiblePosition = 85
        UltraGridColumn85.Header.VisiblePosition = 14
        UltraGridColumn85.Width = 18
        UltraGridColumn86.Header.VisiblePosition = 35
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Key = "Residents"
        UltraGridBand1.Groups.Add(UltraGridGroup1)
        Me.gridResidents.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridResidents.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridResidents.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridResidents.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResidents.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.gridResidents.DisplayLayout.Override.CardAreaAppearance = Appearance13
        Me.gridResidents.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridResidents.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.White
        Appearance14.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridResidents.DisplayLayout.Override.HeaderAppearance = Appearance14
        Me.gridResidents.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.gridResidents.DisplayLayout.Override.RowSelectorAppearance = Appearance15
        Me.gridResidents.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.Color.CornflowerBlue
        Me.gridResidents.DisplayLayout.Override.SelectedRowAppearance = Appearance16
        Me.gridResidents.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridResidents.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.gridResidents.Location = New System.Drawing.Point(24, 64)
        Me.gridResidents.Name = "gridResidents"
        Me.gridResidents.Size = New System.Drawing.Size(592, 240)
        Me.gridResidents.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResidents.TabIndex = 352
        Me.gridResidents.TabStop = False
        Me.gridResidents.Visible = False
        '
        'picSearch
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Me.picSearch.Appearance = Appearance5
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = CType(resources.GetObject("picSearch.Image"), Object)
        Me.picSearch.Location = New System.Drawing.Point(600, 40)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 353
        '
        'txtBadgeNumber
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBadgeNumber.Appearance = Appearance6
        Me.txtBadgeNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.txtBadgeNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBadgeNumber.Location = New System.Drawing.Point(448, 8)
        Me.txtBadgeNumber.Name = "txtBadgeNumber"
        Me.txtBadgeNumber.Size = New System.Drawing.Size(168, 22)
        Me.txtBadgeNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtBadgeNumber.TabIndex = 1
        '
        'lblAmount
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.lblAmount.Appearance = Appearance11
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(304, 8)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(128, 24)
        Me.lblAmount.TabIndex = 355
        Me.lblAmount.Text = "Badge Number:"
        '
        'lblDelete
        '
        Me.lblDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance7.TextHAlign = Infragistics.Win.HAlign.Right
        Appearance7.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblDelete.Appearance = Appearance7
        Me.lblDelete.BackColor = System.Drawing.Color.Transparent
        Me.lblDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDelete.HotTrackAppearance = Appearance8
        Me.lblDelete.HotTracking = True
        Me.lblDelete.Location = New System.Drawing.Point(536, 304)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(80, 16)
        Me.lblDelete.TabIndex = 1023
        Me.lblDelete.Text = "Delete"
        '
        'frmAddInmateVisit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(650, 395)
        Me.Controls.Add(Me.lblDelete)
        Me.Controls.Add(Me.txtBadgeNumber)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.gridResidents)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblBackGround)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(656, 424)
        Me.MinimumSize = New System.Drawing.Size(656, 424)
        Me.Name = "frmAddInmateVisit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visit"
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBadgeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcAccountFind1 As appLockdown.ucAccountFind
    Friend WithEvents InmateList As libLockdown.FinancialEntityList
    Friend WithEvents gridResidents As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents txtBadgeNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDelete As Infragistics.Win.Misc.UltraLabel
End Class
