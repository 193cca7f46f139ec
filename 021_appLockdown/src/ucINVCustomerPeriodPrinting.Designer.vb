<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucINVCustomerPeriodPrinting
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
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbQuickDates As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbCustomers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPeriodInvoice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBillofLading As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picProductPurchases As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picResidentFilter As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkResidentDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentHousing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGroupSales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGroupSalesProducts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPullSheet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmReceiptCopies As appLockdown.ucIntegerEdit
    Friend WithEvents lblExportInvoice As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkResidentHousingSubtotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBulkProductList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductInvoice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSelectAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents clbCustomers As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblSimple As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdvanced As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkResPickList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkHandheldTransactions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkHandheldSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMasterInvoice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbCreditView As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkPeriodInvoiceList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResQtyDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbResQtyDetailType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkResidentDetailList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents pnlMoreSearch As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbIndigentOptions As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbCollectOptions As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblLessSearch As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMoreSearch As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCreditReasons As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton35 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton36 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucINVCustomerPeriodPrinting))
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance143 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance144 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance145 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance156 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance146 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance147 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance148 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance149 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance150 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance151 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance152 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance153 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance154 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance155 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.cmbQuickDates = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cmbCustomers = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkPeriodInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.cmdView = New Infragistics.Win.Misc.UltraButton
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.chkBillofLading = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.picProductPurchases = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.picResidentFilter = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.chkResidentDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentHousing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkGroupSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkProductList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkGroupSalesProducts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkPullSheet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.nmReceiptCopies = New appLockdown.ucIntegerEdit
        Me.lblExportInvoice = New Infragistics.Win.Misc.UltraLabel
        Me.chkResidentHousingSubtotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkBulkProductList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkProductInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkSelectAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.clbCustomers = New System.Windows.Forms.CheckedListBox
        Me.lblSimple = New Infragistics.Win.Misc.UltraLabel
        Me.lblAdvanced = New Infragistics.Win.Misc.UltraLabel
        Me.chkResPickList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHandheldTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHandheldSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkMasterInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cmbCreditView = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkPeriodInvoiceList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResQtyDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cmbResQtyDetailType = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel
        Me.chkResidentDetailList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.pnlMoreSearch = New System.Windows.Forms.Panel
        Me.lblLessSearch = New Infragistics.Win.Misc.UltraLabel
        Me.cmbCollectOptions = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cmbVendingOptions = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cmbIndigentOptions = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblMoreSearch = New Infragistics.Win.Misc.UltraLabel
        Me.chkCreditReasons = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPeriodInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBillofLading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentHousing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupSalesProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPullSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmReceiptCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentHousingSubtotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBulkProductList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResPickList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHandheldTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHandheldSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMasterInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCreditView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPeriodInvoiceList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResQtyDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbResQtyDetailType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentDetailList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMoreSearch.SuspendLayout()
        CType(Me.cmbCollectOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendingOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIndigentOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCreditReasons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance88.BackColor = System.Drawing.Color.White
        Appearance88.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance88.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance88.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance88
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(40, 88)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(376, 24)
        Me.UltraLabel4.TabIndex = 303
        Me.UltraLabel4.Text = "Select the Period"
        '
        'cmbQuickDates
        '
        Appearance89.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbQuickDates.Appearance = Appearance89
        Me.cmbQuickDates.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance90.BackColor = System.Drawing.Color.White
        Appearance90.BackColor2 = System.Drawing.SystemColors.Control
        Appearance90.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbQuickDates.ButtonAppearance = Appearance90
        Me.cmbQuickDates.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbQuickDates.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuickDates.Location = New System.Drawing.Point(80, 120)
        Me.cmbQuickDates.Name = "cmbQuickDates"
        Me.cmbQuickDates.Size = New System.Drawing.Size(264, 22)
        Me.cmbQuickDates.TabIndex = 290
        Me.cmbQuickDates.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbCustomers
        '
        Appearance91.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbCustomers.Appearance = Appearance91
        Me.cmbCustomers.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance93.BackColor = System.Drawing.Color.White
        Appearance93.BackColor2 = System.Drawing.SystemColors.Control
        Appearance93.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance93.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCustomers.ButtonAppearance = Appearance93
        Me.cmbCustomers.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbCustomers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCustomers.Location = New System.Drawing.Point(80, 48)
        Me.cmbCustomers.Name = "cmbCustomers"
        Me.cmbCustomers.Size = New System.Drawing.Size(264, 22)
        Me.cmbCustomers.TabIndex = 289
        Me.cmbCustomers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkPeriodInvoice
        '
        Appearance94.BackColor = System.Drawing.Color.White
        Appearance94.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance94.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance94.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance94.FontData.BoldAsString = "True"
        Appearance94.FontData.Name = "Arial"
        Appearance94.FontData.SizeInPoints = 11.0!
        Appearance94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPeriodInvoice.Appearance = Appearance94
        Me.chkPeriodInvoice.BackColor = System.Drawing.Color.White
        Me.chkPeriodInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkPeriodInvoice.Location = New System.Drawing.Point(88, 232)
        Me.chkPeriodInvoice.Name = "chkPeriodInvoice"
        Me.chkPeriodInvoice.Size = New System.Drawing.Size(248, 20)
        Me.chkPeriodInvoice.TabIndex = 293
        Me.chkPeriodInvoice.Text = "Period Invoice"
        '
        'UltraLabel3
        '
        Appearance95.BackColor = System.Drawing.Color.White
        Appearance95.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance95.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance95.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance95.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance95
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(200, 152)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 301
        Me.UltraLabel3.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance96.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance96
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Appearance99.BackColor = System.Drawing.Color.White
        Appearance99.BackColor2 = System.Drawing.SystemColors.Control
        Appearance99.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance99.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance99
        Me.dtEndDate.DateButtons.Add(DateButton35)
        Appearance98.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance98
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(240, 152)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 292
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.dtEndDate.Value = New Date(2008, 5, 28, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance100.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance100
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Appearance101.BackColor = System.Drawing.Color.White
        Appearance101.BackColor2 = System.Drawing.SystemColors.Control
        Appearance101.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance101.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance101
        Me.dtStartDate.DateButtons.Add(DateButton36)
        Appearance103.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance103
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(80, 152)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 291
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.dtStartDate.Value = New Date(2008, 5, 28, 0, 0, 0, 0)
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance102.BackColor = System.Drawing.Color.White
        Appearance102.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance102.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance102.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance102.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance102
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(40, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(376, 24)
        Me.UltraLabel5.TabIndex = 300
        Me.UltraLabel5.Text = "Select the Customer(s)"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance51.BackColor = System.Drawing.Color.White
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance51.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance51.Image = Global.appLockdown.My.Resources.Resources.monitor24
        Appearance51.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdView.Appearance = Appearance51
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(56, 507)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 295
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance50.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance50.Image = Global.appLockdown.My.Resources.Resources.help2_24
        Appearance50.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdHelp.Appearance = Appearance50
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(320, 507)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 299
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance29.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance29.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance29.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.CmdClose.Appearance = Appearance29
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 507)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 297
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = Global.appLockdown.My.Resources.Resources.printer24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdPrint.Appearance = Appearance2
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(184, 507)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 296
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance104.BackColor = System.Drawing.Color.White
        Appearance104.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance104.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance104.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance104.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance104.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance104
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(40, 208)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(224, 24)
        Me.UltraLabel2.TabIndex = 298
        Me.UltraLabel2.Text = "Choose the Reports"
        '
        'chkBillofLading
        '
        Appearance105.BackColor = System.Drawing.Color.White
        Appearance105.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance105.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance105.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance105.FontData.BoldAsString = "True"
        Appearance105.FontData.Name = "Arial"
        Appearance105.FontData.SizeInPoints = 11.0!
        Appearance105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBillofLading.Appearance = Appearance105
        Me.chkBillofLading.BackColor = System.Drawing.Color.White
        Me.chkBillofLading.BackColorInternal = System.Drawing.Color.White
        Me.chkBillofLading.Location = New System.Drawing.Point(88, 400)
        Me.chkBillofLading.Name = "chkBillofLading"
        Me.chkBillofLading.Size = New System.Drawing.Size(256, 20)
        Me.chkBillofLading.TabIndex = 310
        Me.chkBillofLading.Text = "Bill of Lading"
        '
        'picProductPurchases
        '
        Appearance106.BackColor = System.Drawing.Color.White
        Appearance106.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance106.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance106.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picProductPurchases.Appearance = Appearance106
        Me.picProductPurchases.BorderShadowColor = System.Drawing.Color.Empty
        Me.picProductPurchases.Image = CType(resources.GetObject("picProductPurchases.Image"), Object)
        Me.picProductPurchases.Location = New System.Drawing.Point(248, 376)
        Me.picProductPurchases.Name = "picProductPurchases"
        Me.picProductPurchases.Size = New System.Drawing.Size(24, 24)
        Me.picProductPurchases.TabIndex = 312
        '
        'picResidentFilter
        '
        Appearance107.BackColor = System.Drawing.Color.White
        Appearance107.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance107.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance107.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picResidentFilter.Appearance = Appearance107
        Me.picResidentFilter.BorderShadowColor = System.Drawing.Color.Empty
        Me.picResidentFilter.Image = CType(resources.GetObject("picResidentFilter.Image"), Object)
        Me.picResidentFilter.Location = New System.Drawing.Point(248, 352)
        Me.picResidentFilter.Name = "picResidentFilter"
        Me.picResidentFilter.Size = New System.Drawing.Size(24, 24)
        Me.picResidentFilter.TabIndex = 311
        '
        'chkResidentDetails
        '
        Appearance108.BackColor = System.Drawing.Color.White
        Appearance108.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance108.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance108.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance108.FontData.BoldAsString = "True"
        Appearance108.FontData.Name = "Arial"
        Appearance108.FontData.SizeInPoints = 11.0!
        Appearance108.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentDetails.Appearance = Appearance108
        Me.chkResidentDetails.BackColor = System.Drawing.Color.White
        Me.chkResidentDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentDetails.Location = New System.Drawing.Point(88, 376)
        Me.chkResidentDetails.Name = "chkResidentDetails"
        Me.chkResidentDetails.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentDetails.TabIndex = 309
        Me.chkResidentDetails.Text = "Resident Details"
        '
        'chkResidentHousing
        '
        Appearance109.BackColor = System.Drawing.Color.White
        Appearance109.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance109.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance109.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance109.FontData.BoldAsString = "True"
        Appearance109.FontData.Name = "Arial"
        Appearance109.FontData.SizeInPoints = 11.0!
        Appearance109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentHousing.Appearance = Appearance109
        Me.chkResidentHousing.BackColor = System.Drawing.Color.White
        Me.chkResidentHousing.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentHousing.Location = New System.Drawing.Point(88, 280)
        Me.chkResidentHousing.Name = "chkResidentHousing"
        Me.chkResidentHousing.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentHousing.TabIndex = 305
        Me.chkResidentHousing.Text = "Resident Housing List"
        '
        'chkGroupSales
        '
        Appearance118.BackColor = System.Drawing.Color.White
        Appearance118.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance118.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance118.FontData.BoldAsString = "True"
        Appearance118.FontData.Name = "Arial"
        Appearance118.FontData.SizeInPoints = 11.0!
        Appearance118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGroupSales.Appearance = Appearance118
        Me.chkGroupSales.BackColor = System.Drawing.Color.White
        Me.chkGroupSales.BackColorInternal = System.Drawing.Color.White
        Me.chkGroupSales.Location = New System.Drawing.Point(88, 328)
        Me.chkGroupSales.Name = "chkGroupSales"
        Me.chkGroupSales.Size = New System.Drawing.Size(168, 20)
        Me.chkGroupSales.TabIndex = 307
        Me.chkGroupSales.Text = "Group Sales"
        '
        'chkResidentReceipts
        '
        Appearance119.BackColor = System.Drawing.Color.White
        Appearance119.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance119.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance119.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance119.FontData.BoldAsString = "True"
        Appearance119.FontData.Name = "Arial"
        Appearance119.FontData.SizeInPoints = 11.0!
        Appearance119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentReceipts.Appearance = Appearance119
        Me.chkResidentReceipts.BackColor = System.Drawing.Color.White
        Me.chkResidentReceipts.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentReceipts.Location = New System.Drawing.Point(88, 352)
        Me.chkResidentReceipts.Name = "chkResidentReceipts"
        Me.chkResidentReceipts.Size = New System.Drawing.Size(208, 20)
        Me.chkResidentReceipts.TabIndex = 308
        Me.chkResidentReceipts.Text = "Resident Receipts"
        '
        'chkProductList
        '
        Appearance120.BackColor = System.Drawing.Color.White
        Appearance120.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance120.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance120.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance120.FontData.BoldAsString = "True"
        Appearance120.FontData.Name = "Arial"
        Appearance120.FontData.SizeInPoints = 11.0!
        Appearance120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductList.Appearance = Appearance120
        Me.chkProductList.BackColor = System.Drawing.Color.White
        Me.chkProductList.BackColorInternal = System.Drawing.Color.White
        Me.chkProductList.Location = New System.Drawing.Point(88, 304)
        Me.chkProductList.Name = "chkProductList"
        Me.chkProductList.Size = New System.Drawing.Size(176, 20)
        Me.chkProductList.TabIndex = 306
        Me.chkProductList.Text = "Product List"
        '
        'chkResidentList
        '
        Appearance121.BackColor = System.Drawing.Color.White
        Appearance121.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance121.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance121.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance121.FontData.BoldAsString = "True"
        Appearance121.FontData.Name = "Arial"
        Appearance121.FontData.SizeInPoints = 11.0!
        Appearance121.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentList.Appearance = Appearance121
        Me.chkResidentList.BackColor = System.Drawing.Color.White
        Me.chkResidentList.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentList.Location = New System.Drawing.Point(88, 256)
        Me.chkResidentList.Name = "chkResidentList"
        Me.chkResidentList.Size = New System.Drawing.Size(176, 20)
        Me.chkResidentList.TabIndex = 304
        Me.chkResidentList.Text = "Resident List"
        '
        'chkGroupSalesProducts
        '
        Appearance122.BackColor = System.Drawing.Color.White
        Appearance122.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance122.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance122.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance122.FontData.BoldAsString = "True"
        Appearance122.FontData.Name = "Arial"
        Appearance122.FontData.SizeInPoints = 11.0!
        Appearance122.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGroupSalesProducts.Appearance = Appearance122
        Me.chkGroupSalesProducts.BackColor = System.Drawing.Color.White
        Me.chkGroupSalesProducts.BackColorInternal = System.Drawing.Color.White
        Me.chkGroupSalesProducts.Location = New System.Drawing.Point(328, 328)
        Me.chkGroupSalesProducts.Name = "chkGroupSalesProducts"
        Me.chkGroupSalesProducts.Size = New System.Drawing.Size(184, 20)
        Me.chkGroupSalesProducts.TabIndex = 313
        Me.chkGroupSalesProducts.Text = "Group Sales Products"
        '
        'chkPullSheet
        '
        Appearance123.BackColor = System.Drawing.Color.White
        Appearance123.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance123.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance123.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance123.FontData.BoldAsString = "True"
        Appearance123.FontData.Name = "Arial"
        Appearance123.FontData.SizeInPoints = 11.0!
        Appearance123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPullSheet.Appearance = Appearance123
        Me.chkPullSheet.BackColor = System.Drawing.Color.White
        Me.chkPullSheet.BackColorInternal = System.Drawing.Color.White
        Me.chkPullSheet.Location = New System.Drawing.Point(328, 352)
        Me.chkPullSheet.Name = "chkPullSheet"
        Me.chkPullSheet.Size = New System.Drawing.Size(184, 20)
        Me.chkPullSheet.TabIndex = 314
        Me.chkPullSheet.Text = "Pull Sheet"
        '
        'nmReceiptCopies
        '
        Appearance124.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance124.ForeColor = System.Drawing.Color.Black
        Appearance124.TextHAlignAsString = "Right"
        Me.nmReceiptCopies.Appearance = Appearance124
        Me.nmReceiptCopies.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmReceiptCopies.CurrencyDisplay = False
        Me.nmReceiptCopies.DisplayZero = False
        Me.nmReceiptCopies.ForeColor = System.Drawing.Color.Black
        Me.nmReceiptCopies.Location = New System.Drawing.Point(272, 352)
        Me.nmReceiptCopies.MaxValue = 9.0R
        Me.nmReceiptCopies.MinValue = 1.0R
        Me.nmReceiptCopies.Name = "nmReceiptCopies"
        Me.nmReceiptCopies.Size = New System.Drawing.Size(16, 22)
        Me.nmReceiptCopies.TabIndex = 315
        Me.nmReceiptCopies.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.nmReceiptCopies.Value = CType(0, Long)
        '
        'lblExportInvoice
        '
        Appearance125.BackColor = System.Drawing.Color.White
        Appearance125.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance125.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance125.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance125.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance125.TextHAlignAsString = "Left"
        Appearance125.TextVAlignAsString = "Middle"
        Me.lblExportInvoice.Appearance = Appearance125
        Me.lblExportInvoice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance126.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblExportInvoice.HotTrackAppearance = Appearance126
        Me.lblExportInvoice.Location = New System.Drawing.Point(464, 480)
        Me.lblExportInvoice.Name = "lblExportInvoice"
        Me.lblExportInvoice.Size = New System.Drawing.Size(128, 24)
        Me.lblExportInvoice.TabIndex = 316
        Me.lblExportInvoice.Text = "Export Onsite Invoice"
        Me.lblExportInvoice.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.lblExportInvoice.Visible = False
        '
        'chkResidentHousingSubtotals
        '
        Appearance127.BackColor = System.Drawing.Color.White
        Appearance127.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance127.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance127.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance127.FontData.BoldAsString = "True"
        Appearance127.FontData.Name = "Arial"
        Appearance127.FontData.SizeInPoints = 11.0!
        Appearance127.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentHousingSubtotals.Appearance = Appearance127
        Me.chkResidentHousingSubtotals.BackColor = System.Drawing.Color.White
        Me.chkResidentHousingSubtotals.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentHousingSubtotals.Location = New System.Drawing.Point(328, 280)
        Me.chkResidentHousingSubtotals.Name = "chkResidentHousingSubtotals"
        Me.chkResidentHousingSubtotals.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentHousingSubtotals.TabIndex = 318
        Me.chkResidentHousingSubtotals.Text = "Resident Housing Totals"
        '
        'chkBulkProductList
        '
        Appearance128.BackColor = System.Drawing.Color.White
        Appearance128.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance128.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance128.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance128.FontData.BoldAsString = "True"
        Appearance128.FontData.Name = "Arial"
        Appearance128.FontData.SizeInPoints = 11.0!
        Appearance128.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBulkProductList.Appearance = Appearance128
        Me.chkBulkProductList.BackColor = System.Drawing.Color.White
        Me.chkBulkProductList.BackColorInternal = System.Drawing.Color.White
        Me.chkBulkProductList.Location = New System.Drawing.Point(328, 304)
        Me.chkBulkProductList.Name = "chkBulkProductList"
        Me.chkBulkProductList.Size = New System.Drawing.Size(176, 20)
        Me.chkBulkProductList.TabIndex = 319
        Me.chkBulkProductList.Text = "Bulk Product List"
        '
        'chkProductInvoice
        '
        Appearance129.BackColor = System.Drawing.Color.White
        Appearance129.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance129.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance129.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance129.FontData.BoldAsString = "True"
        Appearance129.FontData.Name = "Arial"
        Appearance129.FontData.SizeInPoints = 11.0!
        Appearance129.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductInvoice.Appearance = Appearance129
        Me.chkProductInvoice.BackColor = System.Drawing.Color.White
        Me.chkProductInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkProductInvoice.Location = New System.Drawing.Point(328, 232)
        Me.chkProductInvoice.Name = "chkProductInvoice"
        Me.chkProductInvoice.Size = New System.Drawing.Size(248, 20)
        Me.chkProductInvoice.TabIndex = 320
        Me.chkProductInvoice.Text = "Product Invoice"
        '
        'chkSelectAll
        '
        Appearance130.BackColor = System.Drawing.Color.White
        Appearance130.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance130.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance130.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance130.FontData.BoldAsString = "True"
        Appearance130.FontData.Name = "Arial"
        Appearance130.FontData.SizeInPoints = 11.0!
        Appearance130.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSelectAll.Appearance = Appearance130
        Me.chkSelectAll.BackColor = System.Drawing.Color.White
        Me.chkSelectAll.BackColorInternal = System.Drawing.Color.White
        Me.chkSelectAll.Location = New System.Drawing.Point(360, 8)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(128, 20)
        Me.chkSelectAll.TabIndex = 322
        Me.chkSelectAll.Text = "Select All"
        Me.chkSelectAll.Visible = False
        '
        'clbCustomers
        '
        Me.clbCustomers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbCustomers.CheckOnClick = True
        Me.clbCustomers.HorizontalScrollbar = True
        Me.clbCustomers.Location = New System.Drawing.Point(360, 32)
        Me.clbCustomers.Name = "clbCustomers"
        Me.clbCustomers.ScrollAlwaysVisible = True
        Me.clbCustomers.Size = New System.Drawing.Size(208, 136)
        Me.clbCustomers.TabIndex = 321
        Me.clbCustomers.ThreeDCheckBoxes = True
        Me.clbCustomers.UseCompatibleTextRendering = True
        Me.clbCustomers.Visible = False
        '
        'lblSimple
        '
        Appearance131.BackColor = System.Drawing.Color.White
        Appearance131.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance131.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance131.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance131.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance131.TextHAlignAsString = "Right"
        Appearance131.TextVAlignAsString = "Middle"
        Me.lblSimple.Appearance = Appearance131
        Me.lblSimple.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSimple.HotTrackAppearance = Appearance132
        Me.lblSimple.Location = New System.Drawing.Point(264, 72)
        Me.lblSimple.Name = "lblSimple"
        Me.lblSimple.Size = New System.Drawing.Size(64, 16)
        Me.lblSimple.TabIndex = 324
        Me.lblSimple.Text = "Simple"
        Me.lblSimple.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.lblSimple.Visible = False
        '
        'lblAdvanced
        '
        Appearance133.BackColor = System.Drawing.Color.White
        Appearance133.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance133.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance133.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance133.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance133.TextHAlignAsString = "Right"
        Appearance133.TextVAlignAsString = "Middle"
        Me.lblAdvanced.Appearance = Appearance133
        Me.lblAdvanced.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance134.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAdvanced.HotTrackAppearance = Appearance134
        Me.lblAdvanced.Location = New System.Drawing.Point(264, 72)
        Me.lblAdvanced.Name = "lblAdvanced"
        Me.lblAdvanced.Size = New System.Drawing.Size(64, 16)
        Me.lblAdvanced.TabIndex = 323
        Me.lblAdvanced.Text = "Advanced"
        Me.lblAdvanced.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkResPickList
        '
        Appearance135.BackColor = System.Drawing.Color.White
        Appearance135.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance135.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance135.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance135.FontData.BoldAsString = "True"
        Appearance135.FontData.Name = "Arial"
        Appearance135.FontData.SizeInPoints = 11.0!
        Appearance135.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResPickList.Appearance = Appearance135
        Me.chkResPickList.BackColor = System.Drawing.Color.White
        Me.chkResPickList.BackColorInternal = System.Drawing.Color.White
        Me.chkResPickList.Location = New System.Drawing.Point(328, 256)
        Me.chkResPickList.Name = "chkResPickList"
        Me.chkResPickList.Size = New System.Drawing.Size(256, 20)
        Me.chkResPickList.TabIndex = 325
        Me.chkResPickList.Text = "Resident Housing Picklist"
        '
        'chkHandheldTransactions
        '
        Appearance136.BackColor = System.Drawing.Color.White
        Appearance136.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance136.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance136.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance136.FontData.BoldAsString = "True"
        Appearance136.FontData.Name = "Arial"
        Appearance136.FontData.SizeInPoints = 11.0!
        Appearance136.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkHandheldTransactions.Appearance = Appearance136
        Me.chkHandheldTransactions.BackColor = System.Drawing.Color.White
        Me.chkHandheldTransactions.BackColorInternal = System.Drawing.Color.White
        Me.chkHandheldTransactions.Location = New System.Drawing.Point(328, 424)
        Me.chkHandheldTransactions.Name = "chkHandheldTransactions"
        Me.chkHandheldTransactions.Size = New System.Drawing.Size(192, 20)
        Me.chkHandheldTransactions.TabIndex = 326
        Me.chkHandheldTransactions.Text = "Handheld Transactions"
        '
        'chkHandheldSummary
        '
        Appearance138.BackColor = System.Drawing.Color.White
        Appearance138.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance138.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance138.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance138.FontData.BoldAsString = "True"
        Appearance138.FontData.Name = "Arial"
        Appearance138.FontData.SizeInPoints = 11.0!
        Appearance138.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkHandheldSummary.Appearance = Appearance138
        Me.chkHandheldSummary.BackColor = System.Drawing.Color.White
        Me.chkHandheldSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkHandheldSummary.Location = New System.Drawing.Point(328, 400)
        Me.chkHandheldSummary.Name = "chkHandheldSummary"
        Me.chkHandheldSummary.Size = New System.Drawing.Size(192, 20)
        Me.chkHandheldSummary.TabIndex = 327
        Me.chkHandheldSummary.Text = "Handheld Summary"
        '
        'chkMasterInvoice
        '
        Appearance141.BackColor = System.Drawing.Color.White
        Appearance141.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance141.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance141.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance141.FontData.BoldAsString = "True"
        Appearance141.FontData.Name = "Arial"
        Appearance141.FontData.SizeInPoints = 11.0!
        Appearance141.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMasterInvoice.Appearance = Appearance141
        Me.chkMasterInvoice.BackColor = System.Drawing.Color.White
        Me.chkMasterInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkMasterInvoice.Location = New System.Drawing.Point(88, 424)
        Me.chkMasterInvoice.Name = "chkMasterInvoice"
        Me.chkMasterInvoice.Size = New System.Drawing.Size(232, 20)
        Me.chkMasterInvoice.TabIndex = 328
        Me.chkMasterInvoice.Text = "Master Invoice"
        '
        'cmbCreditView
        '
        Appearance142.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbCreditView.Appearance = Appearance142
        Me.cmbCreditView.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance143.BackColor = System.Drawing.Color.White
        Appearance143.BackColor2 = System.Drawing.SystemColors.Control
        Appearance143.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance143.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCreditView.ButtonAppearance = Appearance143
        Me.cmbCreditView.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbCreditView.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem10.DataValue = "ValueListItem0"
        ValueListItem10.DisplayText = "Show credits and non credits"
        ValueListItem11.DataValue = "ValueListItem1"
        ValueListItem11.DisplayText = "Show non credits only"
        ValueListItem12.DataValue = "ValueListItem2"
        ValueListItem12.DisplayText = "Show credits only"
        Me.cmbCreditView.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem10, ValueListItem11, ValueListItem12})
        Me.cmbCreditView.Location = New System.Drawing.Point(80, 184)
        Me.cmbCreditView.Name = "cmbCreditView"
        Me.cmbCreditView.Size = New System.Drawing.Size(264, 22)
        Me.cmbCreditView.TabIndex = 329
        Me.cmbCreditView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkPeriodInvoiceList
        '
        Appearance144.BackColor = System.Drawing.Color.White
        Appearance144.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance144.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance144.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance144.FontData.BoldAsString = "True"
        Appearance144.FontData.Name = "Arial"
        Appearance144.FontData.SizeInPoints = 11.0!
        Appearance144.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPeriodInvoiceList.Appearance = Appearance144
        Me.chkPeriodInvoiceList.BackColor = System.Drawing.Color.White
        Me.chkPeriodInvoiceList.BackColorInternal = System.Drawing.Color.White
        Me.chkPeriodInvoiceList.Location = New System.Drawing.Point(328, 376)
        Me.chkPeriodInvoiceList.Name = "chkPeriodInvoiceList"
        Me.chkPeriodInvoiceList.Size = New System.Drawing.Size(192, 20)
        Me.chkPeriodInvoiceList.TabIndex = 330
        Me.chkPeriodInvoiceList.Text = "Period Invoice List"
        '
        'chkResQtyDetails
        '
        Appearance145.BackColor = System.Drawing.Color.White
        Appearance145.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance145.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance145.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance145.FontData.BoldAsString = "True"
        Appearance145.FontData.Name = "Arial"
        Appearance145.FontData.SizeInPoints = 11.0!
        Appearance145.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResQtyDetails.Appearance = Appearance145
        Me.chkResQtyDetails.BackColor = System.Drawing.Color.White
        Me.chkResQtyDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkResQtyDetails.Location = New System.Drawing.Point(88, 448)
        Me.chkResQtyDetails.Name = "chkResQtyDetails"
        Me.chkResQtyDetails.Size = New System.Drawing.Size(232, 20)
        Me.chkResQtyDetails.TabIndex = 332
        Me.chkResQtyDetails.Text = "Resident Qty Details"
        '
        'cmbResQtyDetailType
        '
        Appearance156.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbResQtyDetailType.Appearance = Appearance156
        Me.cmbResQtyDetailType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance146.BackColor = System.Drawing.Color.White
        Appearance146.BackColor2 = System.Drawing.SystemColors.Control
        Appearance146.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance146.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbResQtyDetailType.ButtonAppearance = Appearance146
        Me.cmbResQtyDetailType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbResQtyDetailType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem2.DataValue = 0
        ValueListItem2.DisplayText = "All"
        ValueListItem3.DataValue = 2
        ValueListItem3.DisplayText = "Accepted"
        ValueListItem4.DataValue = 1
        ValueListItem4.DisplayText = "Rejected"
        ValueListItem5.DataValue = 3
        ValueListItem5.DisplayText = "Delivered"
        Me.cmbResQtyDetailType.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5})
        Me.cmbResQtyDetailType.Location = New System.Drawing.Point(264, 448)
        Me.cmbResQtyDetailType.Name = "cmbResQtyDetailType"
        Me.cmbResQtyDetailType.Size = New System.Drawing.Size(104, 22)
        Me.cmbResQtyDetailType.TabIndex = 333
        Me.cmbResQtyDetailType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblBackground
        '
        Appearance147.BackColor = System.Drawing.Color.White
        Appearance147.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance147.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance147.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance147.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance147
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(608, 552)
        Me.lblBackground.TabIndex = 334
        '
        'chkResidentDetailList
        '
        Appearance148.BackColor = System.Drawing.Color.White
        Appearance148.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance148.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance148.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance148.FontData.BoldAsString = "True"
        Appearance148.FontData.Name = "Arial"
        Appearance148.FontData.SizeInPoints = 11.0!
        Appearance148.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentDetailList.Appearance = Appearance148
        Me.chkResidentDetailList.BackColor = System.Drawing.Color.White
        Me.chkResidentDetailList.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentDetailList.Location = New System.Drawing.Point(88, 472)
        Me.chkResidentDetailList.Name = "chkResidentDetailList"
        Me.chkResidentDetailList.Size = New System.Drawing.Size(176, 20)
        Me.chkResidentDetailList.TabIndex = 335
        Me.chkResidentDetailList.Text = "Resident Detail List"
        '
        'pnlMoreSearch
        '
        Me.pnlMoreSearch.Controls.Add(Me.lblLessSearch)
        Me.pnlMoreSearch.Controls.Add(Me.cmbCollectOptions)
        Me.pnlMoreSearch.Controls.Add(Me.cmbVendingOptions)
        Me.pnlMoreSearch.Controls.Add(Me.cmbIndigentOptions)
        Me.pnlMoreSearch.Controls.Add(Me.UltraLabel1)
        Me.pnlMoreSearch.Location = New System.Drawing.Point(40, 208)
        Me.pnlMoreSearch.Name = "pnlMoreSearch"
        Me.pnlMoreSearch.Size = New System.Drawing.Size(312, 126)
        Me.pnlMoreSearch.TabIndex = 338
        Me.pnlMoreSearch.Visible = False
        '
        'lblLessSearch
        '
        Appearance149.BackColor = System.Drawing.Color.White
        Appearance149.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance149.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance149.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance149.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance149.TextHAlignAsString = "Right"
        Appearance149.TextVAlignAsString = "Middle"
        Me.lblLessSearch.Appearance = Appearance149
        Me.lblLessSearch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance150.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblLessSearch.HotTrackAppearance = Appearance150
        Me.lblLessSearch.Location = New System.Drawing.Point(256, 94)
        Me.lblLessSearch.Name = "lblLessSearch"
        Me.lblLessSearch.Size = New System.Drawing.Size(48, 24)
        Me.lblLessSearch.TabIndex = 338
        Me.lblLessSearch.Text = "Less"
        Me.lblLessSearch.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbCollectOptions
        '
        Appearance151.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbCollectOptions.Appearance = Appearance151
        Me.cmbCollectOptions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance152.BackColor = System.Drawing.Color.White
        Appearance152.BackColor2 = System.Drawing.SystemColors.Control
        Appearance152.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance152.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCollectOptions.ButtonAppearance = Appearance152
        Me.cmbCollectOptions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbCollectOptions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem6.DataValue = 0
        ValueListItem6.DisplayText = "Collect and Non-Collect"
        ValueListItem7.DataValue = 1
        ValueListItem7.DisplayText = "Non-Collect Only"
        ValueListItem8.DataValue = 2
        ValueListItem8.DisplayText = "Collect Only"
        Me.cmbCollectOptions.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem6, ValueListItem7, ValueListItem8})
        Me.cmbCollectOptions.Location = New System.Drawing.Point(40, 40)
        Me.cmbCollectOptions.Name = "cmbCollectOptions"
        Me.cmbCollectOptions.Size = New System.Drawing.Size(264, 22)
        Me.cmbCollectOptions.TabIndex = 337
        Me.cmbCollectOptions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbVendingOptions
        '
        Appearance153.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendingOptions.Appearance = Appearance153
        Me.cmbVendingOptions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance154.BackColor = System.Drawing.Color.White
        Appearance154.BackColor2 = System.Drawing.SystemColors.Control
        Appearance154.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance154.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendingOptions.ButtonAppearance = Appearance154
        Me.cmbVendingOptions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendingOptions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem17.DataValue = 0
        ValueListItem17.DisplayText = "Vending and Non-Vending"
        ValueListItem18.DataValue = 1
        ValueListItem18.DisplayText = "Non-Vending Only"
        ValueListItem19.DataValue = 2
        ValueListItem19.DisplayText = "Vending Only"
        Me.cmbVendingOptions.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem17, ValueListItem18, ValueListItem19})
        Me.cmbVendingOptions.Location = New System.Drawing.Point(40, 68)
        Me.cmbVendingOptions.Name = "cmbVendingOptions"
        Me.cmbVendingOptions.Size = New System.Drawing.Size(264, 22)
        Me.cmbVendingOptions.TabIndex = 339
        Me.cmbVendingOptions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbIndigentOptions
        '
        Appearance137.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbIndigentOptions.Appearance = Appearance137
        Me.cmbIndigentOptions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance155.BackColor = System.Drawing.Color.White
        Appearance155.BackColor2 = System.Drawing.SystemColors.Control
        Appearance155.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance155.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbIndigentOptions.ButtonAppearance = Appearance155
        Me.cmbIndigentOptions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbIndigentOptions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem9.DataValue = 0
        ValueListItem9.DisplayText = "Indigent and Non-Indigent"
        ValueListItem20.DataValue = 1
        ValueListItem20.DisplayText = "Non-Indigent"
        ValueListItem21.DataValue = 2
        ValueListItem21.DisplayText = "Indigent Only"
        Me.cmbIndigentOptions.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem9, ValueListItem20, ValueListItem21})
        Me.cmbIndigentOptions.Location = New System.Drawing.Point(40, 8)
        Me.cmbIndigentOptions.Name = "cmbIndigentOptions"
        Me.cmbIndigentOptions.Size = New System.Drawing.Size(264, 22)
        Me.cmbIndigentOptions.TabIndex = 336
        Me.cmbIndigentOptions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel1
        '
        Appearance158.BackColor = System.Drawing.Color.White
        Appearance158.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance158.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance158.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance158.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance158
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(312, 126)
        Me.UltraLabel1.TabIndex = 335
        '
        'lblMoreSearch
        '
        Appearance159.BackColor = System.Drawing.Color.White
        Appearance159.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance159.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance159.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance159.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance159.TextHAlignAsString = "Right"
        Appearance159.TextVAlignAsString = "Middle"
        Me.lblMoreSearch.Appearance = Appearance159
        Me.lblMoreSearch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance160.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMoreSearch.HotTrackAppearance = Appearance160
        Me.lblMoreSearch.Location = New System.Drawing.Point(288, 204)
        Me.lblMoreSearch.Name = "lblMoreSearch"
        Me.lblMoreSearch.Size = New System.Drawing.Size(56, 24)
        Me.lblMoreSearch.TabIndex = 339
        Me.lblMoreSearch.Text = "More"
        Me.lblMoreSearch.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkCreditReasons
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 11.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCreditReasons.Appearance = Appearance1
        Me.chkCreditReasons.BackColor = System.Drawing.Color.White
        Me.chkCreditReasons.BackColorInternal = System.Drawing.Color.White
        Me.chkCreditReasons.Location = New System.Drawing.Point(328, 472)
        Me.chkCreditReasons.Name = "chkCreditReasons"
        Me.chkCreditReasons.Size = New System.Drawing.Size(192, 20)
        Me.chkCreditReasons.TabIndex = 340
        Me.chkCreditReasons.Text = "Credit Reasons"
        '
        'ucINVCustomerPeriodPrinting
        '
        Me.Controls.Add(Me.chkCreditReasons)
        Me.Controls.Add(Me.pnlMoreSearch)
        Me.Controls.Add(Me.cmbCreditView)
        Me.Controls.Add(Me.lblMoreSearch)
        Me.Controls.Add(Me.chkResidentDetailList)
        Me.Controls.Add(Me.cmbResQtyDetailType)
        Me.Controls.Add(Me.chkResQtyDetails)
        Me.Controls.Add(Me.chkPeriodInvoiceList)
        Me.Controls.Add(Me.chkMasterInvoice)
        Me.Controls.Add(Me.chkHandheldSummary)
        Me.Controls.Add(Me.chkHandheldTransactions)
        Me.Controls.Add(Me.chkResPickList)
        Me.Controls.Add(Me.lblSimple)
        Me.Controls.Add(Me.lblAdvanced)
        Me.Controls.Add(Me.chkSelectAll)
        Me.Controls.Add(Me.clbCustomers)
        Me.Controls.Add(Me.chkProductInvoice)
        Me.Controls.Add(Me.chkBulkProductList)
        Me.Controls.Add(Me.chkResidentHousingSubtotals)
        Me.Controls.Add(Me.lblExportInvoice)
        Me.Controls.Add(Me.nmReceiptCopies)
        Me.Controls.Add(Me.chkPullSheet)
        Me.Controls.Add(Me.chkGroupSalesProducts)
        Me.Controls.Add(Me.chkBillofLading)
        Me.Controls.Add(Me.picProductPurchases)
        Me.Controls.Add(Me.picResidentFilter)
        Me.Controls.Add(Me.chkResidentDetails)
        Me.Controls.Add(Me.chkResidentHousing)
        Me.Controls.Add(Me.chkGroupSales)
        Me.Controls.Add(Me.chkResidentReceipts)
        Me.Controls.Add(Me.chkProductList)
        Me.Controls.Add(Me.chkResidentList)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmbQuickDates)
        Me.Controls.Add(Me.cmbCustomers)
        Me.Controls.Add(Me.chkPeriodInvoice)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.lblBackground)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucINVCustomerPeriodPrinting"
        Me.Size = New System.Drawing.Size(608, 552)
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPeriodInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBillofLading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentHousing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupSalesProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPullSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmReceiptCopies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentHousingSubtotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBulkProductList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResPickList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHandheldTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHandheldSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMasterInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCreditView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPeriodInvoiceList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResQtyDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbResQtyDetailType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentDetailList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMoreSearch.ResumeLayout(False)
        Me.pnlMoreSearch.PerformLayout()
        CType(Me.cmbCollectOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendingOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIndigentOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCreditReasons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbVendingOptions As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
