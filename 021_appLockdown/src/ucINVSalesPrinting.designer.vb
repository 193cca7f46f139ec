<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucINVSalesPrinting
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCustomerSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkProductSales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductProfitMargin As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbCustomers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkInvoices As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbQuickDates As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCommissions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProfitAvgCost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCustomerOrders As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGroupProfit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGroupProfitCurrentCost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSelectAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblAdvanced As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents clbCustomers As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblSimple As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCustomerCreditSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductProfitCOGS As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductSalesAvgCost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductSalesLastCost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductSalesQty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCreditSummaryCOGS As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOrderSummaryCOGS As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSalesTax As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVendorSales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductSalesLastCostAlt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWebOrderDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWebOrderBatchResidents As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWebOrderBatches As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentInvoiceSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProfitMarginResidentPrice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProfitMarginResidentPriceAvgCost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.chkCustomerSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkProductSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductProfitMargin = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbCustomers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkInvoices = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbQuickDates = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCommissions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProfitAvgCost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCustomerOrders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGroupProfit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGroupProfitCurrentCost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.clbCustomers = New System.Windows.Forms.CheckedListBox()
        Me.chkSelectAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblAdvanced = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSimple = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCustomerCreditSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductProfitCOGS = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductSalesAvgCost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductSalesLastCost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductSalesQty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCreditSummaryCOGS = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOrderSummaryCOGS = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSalesTax = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVendorSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductSalesLastCostAlt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebOrderDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebOrderBatchResidents = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebOrderBatches = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentInvoiceSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProfitMarginResidentPrice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProfitMarginResidentPriceAvgCost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTaxableSalesByInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCommissionsByCustomer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSalesTaxByCustomer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.chkCustomerSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductProfitMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProfitAvgCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCustomerOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupProfitCurrentCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCustomerCreditSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductProfitCOGS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductSalesAvgCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductSalesLastCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductSalesQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCreditSummaryCOGS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOrderSummaryCOGS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVendorSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductSalesLastCostAlt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWebOrderDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWebOrderBatchResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWebOrderBatches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentInvoiceSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProfitMarginResidentPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProfitMarginResidentPriceAvgCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTaxableSalesByInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommissionsByCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSalesTaxByCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkCustomerSummary
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCustomerSummary.Appearance = Appearance5
        Me.chkCustomerSummary.BackColor = System.Drawing.Color.White
        Me.chkCustomerSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkCustomerSummary.Location = New System.Drawing.Point(48, 256)
        Me.chkCustomerSummary.Name = "chkCustomerSummary"
        Me.chkCustomerSummary.Size = New System.Drawing.Size(248, 20)
        Me.chkCustomerSummary.TabIndex = 4
        Me.chkCustomerSummary.Text = "Customer Order Summary "
        '
        'UltraLabel3
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance2
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(200, 184)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 281
        Me.UltraLabel3.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance22
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.SystemColors.Control
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance1
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Appearance3.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance3
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(240, 184)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 3
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2016, 6, 24, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance23
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance4
        Me.dtStartDate.DateButtons.Add(DateButton2)
        Appearance8.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance8
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(80, 184)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 2
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2016, 6, 24, 0, 0, 0, 0)
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance6.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance6
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(40, 24)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(512, 24)
        Me.UltraLabel5.TabIndex = 280
        Me.UltraLabel5.Text = "Select the Customer(s)"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance20.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance20.Image = My.Resources.Resources.monitor24
        Appearance20.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = Appearance20
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(56, 617)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 12
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance9.Image = My.Resources.Resources.help2_24
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance9
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(320, 617)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 279
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance12.Image = My.Resources.Resources.delete24
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance12
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 617)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 14
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance33.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance33.Image = My.Resources.Resources.printer24
        Appearance33.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance33
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(184, 617)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 13
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance11.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance11
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(40, 224)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(360, 24)
        Me.UltraLabel2.TabIndex = 278
        Me.UltraLabel2.Text = "Choose the Reports"
        '
        'UltraLabel1
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(744, 664)
        Me.UltraLabel1.TabIndex = 282
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkProductSales
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 11.0!
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductSales.Appearance = Appearance14
        Me.chkProductSales.BackColor = System.Drawing.Color.White
        Me.chkProductSales.BackColorInternal = System.Drawing.Color.White
        Me.chkProductSales.Location = New System.Drawing.Point(48, 352)
        Me.chkProductSales.Name = "chkProductSales"
        Me.chkProductSales.Size = New System.Drawing.Size(248, 20)
        Me.chkProductSales.TabIndex = 6
        Me.chkProductSales.Text = "Product Sales"
        '
        'chkProductProfitMargin
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductProfitMargin.Appearance = Appearance15
        Me.chkProductProfitMargin.BackColor = System.Drawing.Color.White
        Me.chkProductProfitMargin.BackColorInternal = System.Drawing.Color.White
        Me.chkProductProfitMargin.Location = New System.Drawing.Point(48, 400)
        Me.chkProductProfitMargin.Name = "chkProductProfitMargin"
        Me.chkProductProfitMargin.Size = New System.Drawing.Size(248, 20)
        Me.chkProductProfitMargin.TabIndex = 7
        Me.chkProductProfitMargin.Text = "Product Profit Margin (COGS)"
        '
        'cmbCustomers
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbCustomers.Appearance = Appearance16
        Me.cmbCustomers.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCustomers.ButtonAppearance = Appearance17
        Me.cmbCustomers.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbCustomers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCustomers.Location = New System.Drawing.Point(80, 64)
        Me.cmbCustomers.Name = "cmbCustomers"
        Me.cmbCustomers.Size = New System.Drawing.Size(264, 22)
        Me.cmbCustomers.TabIndex = 0
        Me.cmbCustomers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkInvoices
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 11.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInvoices.Appearance = Appearance18
        Me.chkInvoices.BackColor = System.Drawing.Color.White
        Me.chkInvoices.BackColorInternal = System.Drawing.Color.White
        Me.chkInvoices.Location = New System.Drawing.Point(312, 328)
        Me.chkInvoices.Name = "chkInvoices"
        Me.chkInvoices.Size = New System.Drawing.Size(248, 20)
        Me.chkInvoices.TabIndex = 9
        Me.chkInvoices.Text = "Invoices"
        '
        'cmbQuickDates
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbQuickDates.Appearance = Appearance19
        Me.cmbQuickDates.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.SystemColors.Control
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbQuickDates.ButtonAppearance = Appearance21
        Me.cmbQuickDates.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbQuickDates.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuickDates.Location = New System.Drawing.Point(80, 152)
        Me.cmbQuickDates.Name = "cmbQuickDates"
        Me.cmbQuickDates.Size = New System.Drawing.Size(264, 22)
        Me.cmbQuickDates.TabIndex = 1
        Me.cmbQuickDates.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance24.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance24
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(40, 112)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(512, 24)
        Me.UltraLabel4.TabIndex = 288
        Me.UltraLabel4.Text = "Select the Period"
        '
        'chkCommissions
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 11.0!
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCommissions.Appearance = Appearance27
        Me.chkCommissions.BackColor = System.Drawing.Color.White
        Me.chkCommissions.BackColorInternal = System.Drawing.Color.White
        Me.chkCommissions.Location = New System.Drawing.Point(312, 448)
        Me.chkCommissions.Name = "chkCommissions"
        Me.chkCommissions.Size = New System.Drawing.Size(248, 20)
        Me.chkCommissions.TabIndex = 10
        Me.chkCommissions.Text = "Commissions by Product"
        '
        'chkProfitAvgCost
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 11.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProfitAvgCost.Appearance = Appearance28
        Me.chkProfitAvgCost.BackColor = System.Drawing.Color.White
        Me.chkProfitAvgCost.BackColorInternal = System.Drawing.Color.White
        Me.chkProfitAvgCost.Location = New System.Drawing.Point(48, 424)
        Me.chkProfitAvgCost.Name = "chkProfitAvgCost"
        Me.chkProfitAvgCost.Size = New System.Drawing.Size(352, 20)
        Me.chkProfitAvgCost.TabIndex = 8
        Me.chkProfitAvgCost.Text = "Product Profit Margin (Current Avg Cost)"
        '
        'chkCustomerOrders
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 11.0!
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCustomerOrders.Appearance = Appearance29
        Me.chkCustomerOrders.BackColor = System.Drawing.Color.White
        Me.chkCustomerOrders.BackColorInternal = System.Drawing.Color.White
        Me.chkCustomerOrders.Location = New System.Drawing.Point(312, 352)
        Me.chkCustomerOrders.Name = "chkCustomerOrders"
        Me.chkCustomerOrders.Size = New System.Drawing.Size(248, 20)
        Me.chkCustomerOrders.TabIndex = 11
        Me.chkCustomerOrders.Text = "Orders Packed"
        '
        'chkGroupProfit
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.FontData.Name = "Arial"
        Appearance34.FontData.SizeInPoints = 11.0!
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGroupProfit.Appearance = Appearance34
        Me.chkGroupProfit.BackColor = System.Drawing.Color.White
        Me.chkGroupProfit.BackColorInternal = System.Drawing.Color.White
        Me.chkGroupProfit.Location = New System.Drawing.Point(312, 376)
        Me.chkGroupProfit.Name = "chkGroupProfit"
        Me.chkGroupProfit.Size = New System.Drawing.Size(304, 20)
        Me.chkGroupProfit.TabIndex = 289
        Me.chkGroupProfit.Text = "Product Group Profit (Historic Costs)"
        '
        'chkGroupProfitCurrentCost
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.FontData.Name = "Arial"
        Appearance30.FontData.SizeInPoints = 11.0!
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGroupProfitCurrentCost.Appearance = Appearance30
        Me.chkGroupProfitCurrentCost.BackColor = System.Drawing.Color.White
        Me.chkGroupProfitCurrentCost.BackColorInternal = System.Drawing.Color.White
        Me.chkGroupProfitCurrentCost.Location = New System.Drawing.Point(312, 400)
        Me.chkGroupProfitCurrentCost.Name = "chkGroupProfitCurrentCost"
        Me.chkGroupProfitCurrentCost.Size = New System.Drawing.Size(304, 20)
        Me.chkGroupProfitCurrentCost.TabIndex = 290
        Me.chkGroupProfitCurrentCost.Text = "Product Group Profit (Current Costs)"
        '
        'clbCustomers
        '
        Me.clbCustomers.CheckOnClick = True
        Me.clbCustomers.HorizontalScrollbar = True
        Me.clbCustomers.Location = New System.Drawing.Point(376, 48)
        Me.clbCustomers.Name = "clbCustomers"
        Me.clbCustomers.Size = New System.Drawing.Size(208, 157)
        Me.clbCustomers.TabIndex = 291
        Me.clbCustomers.ThreeDCheckBoxes = True
        Me.clbCustomers.Visible = False
        '
        'chkSelectAll
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 11.0!
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSelectAll.Appearance = Appearance31
        Me.chkSelectAll.BackColor = System.Drawing.Color.White
        Me.chkSelectAll.BackColorInternal = System.Drawing.Color.White
        Me.chkSelectAll.Location = New System.Drawing.Point(376, 16)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(128, 20)
        Me.chkSelectAll.TabIndex = 292
        Me.chkSelectAll.Text = "Select All"
        Me.chkSelectAll.Visible = False
        '
        'lblAdvanced
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance32.TextHAlignAsString = "Right"
        Appearance32.TextVAlignAsString = "Middle"
        Me.lblAdvanced.Appearance = Appearance32
        Me.lblAdvanced.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAdvanced.HotTrackAppearance = Appearance35
        Me.lblAdvanced.Location = New System.Drawing.Point(272, 88)
        Me.lblAdvanced.Name = "lblAdvanced"
        Me.lblAdvanced.Size = New System.Drawing.Size(64, 16)
        Me.lblAdvanced.TabIndex = 297
        Me.lblAdvanced.Text = "Advanced"
        Me.lblAdvanced.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblSimple
        '
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance38.TextHAlignAsString = "Right"
        Appearance38.TextVAlignAsString = "Middle"
        Me.lblSimple.Appearance = Appearance38
        Me.lblSimple.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSimple.HotTrackAppearance = Appearance39
        Me.lblSimple.Location = New System.Drawing.Point(272, 88)
        Me.lblSimple.Name = "lblSimple"
        Me.lblSimple.Size = New System.Drawing.Size(64, 16)
        Me.lblSimple.TabIndex = 298
        Me.lblSimple.Text = "Simple"
        Me.lblSimple.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblSimple.Visible = False
        '
        'chkCustomerCreditSummary
        '
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance36.FontData.BoldAsString = "True"
        Appearance36.FontData.Name = "Arial"
        Appearance36.FontData.SizeInPoints = 11.0!
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCustomerCreditSummary.Appearance = Appearance36
        Me.chkCustomerCreditSummary.BackColor = System.Drawing.Color.White
        Me.chkCustomerCreditSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkCustomerCreditSummary.Location = New System.Drawing.Point(48, 280)
        Me.chkCustomerCreditSummary.Name = "chkCustomerCreditSummary"
        Me.chkCustomerCreditSummary.Size = New System.Drawing.Size(248, 20)
        Me.chkCustomerCreditSummary.TabIndex = 5
        Me.chkCustomerCreditSummary.Text = "Customer Credit Summary"
        '
        'chkProductProfitCOGS
        '
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Arial"
        Appearance37.FontData.SizeInPoints = 11.0!
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductProfitCOGS.Appearance = Appearance37
        Me.chkProductProfitCOGS.BackColor = System.Drawing.Color.White
        Me.chkProductProfitCOGS.BackColorInternal = System.Drawing.Color.White
        Me.chkProductProfitCOGS.Location = New System.Drawing.Point(48, 448)
        Me.chkProductProfitCOGS.Name = "chkProductProfitCOGS"
        Me.chkProductProfitCOGS.Size = New System.Drawing.Size(256, 20)
        Me.chkProductProfitCOGS.TabIndex = 299
        Me.chkProductProfitCOGS.Text = "Product Sales w/COGS"
        '
        'chkProductSalesAvgCost
        '
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.FontData.Name = "Arial"
        Appearance40.FontData.SizeInPoints = 11.0!
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductSalesAvgCost.Appearance = Appearance40
        Me.chkProductSalesAvgCost.BackColor = System.Drawing.Color.White
        Me.chkProductSalesAvgCost.BackColorInternal = System.Drawing.Color.White
        Me.chkProductSalesAvgCost.Location = New System.Drawing.Point(312, 256)
        Me.chkProductSalesAvgCost.Name = "chkProductSalesAvgCost"
        Me.chkProductSalesAvgCost.Size = New System.Drawing.Size(272, 20)
        Me.chkProductSalesAvgCost.TabIndex = 300
        Me.chkProductSalesAvgCost.Text = "Product Sales w/COGS (Avg Cost)"
        '
        'chkProductSalesLastCost
        '
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance41.FontData.BoldAsString = "True"
        Appearance41.FontData.Name = "Arial"
        Appearance41.FontData.SizeInPoints = 11.0!
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductSalesLastCost.Appearance = Appearance41
        Me.chkProductSalesLastCost.BackColor = System.Drawing.Color.White
        Me.chkProductSalesLastCost.BackColorInternal = System.Drawing.Color.White
        Me.chkProductSalesLastCost.Location = New System.Drawing.Point(312, 280)
        Me.chkProductSalesLastCost.Name = "chkProductSalesLastCost"
        Me.chkProductSalesLastCost.Size = New System.Drawing.Size(272, 20)
        Me.chkProductSalesLastCost.TabIndex = 301
        Me.chkProductSalesLastCost.Text = "Product Sales w/COGS (Last Cost)"
        '
        'chkProductSalesQty
        '
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance42.FontData.BoldAsString = "True"
        Appearance42.FontData.Name = "Arial"
        Appearance42.FontData.SizeInPoints = 11.0!
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductSalesQty.Appearance = Appearance42
        Me.chkProductSalesQty.BackColor = System.Drawing.Color.White
        Me.chkProductSalesQty.BackColorInternal = System.Drawing.Color.White
        Me.chkProductSalesQty.Location = New System.Drawing.Point(48, 376)
        Me.chkProductSalesQty.Name = "chkProductSalesQty"
        Me.chkProductSalesQty.Size = New System.Drawing.Size(248, 20)
        Me.chkProductSalesQty.TabIndex = 302
        Me.chkProductSalesQty.Text = "Product Sales (Qty Only)"
        '
        'chkCreditSummaryCOGS
        '
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance43.FontData.BoldAsString = "True"
        Appearance43.FontData.Name = "Arial"
        Appearance43.FontData.SizeInPoints = 11.0!
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCreditSummaryCOGS.Appearance = Appearance43
        Me.chkCreditSummaryCOGS.BackColor = System.Drawing.Color.White
        Me.chkCreditSummaryCOGS.BackColorInternal = System.Drawing.Color.White
        Me.chkCreditSummaryCOGS.Location = New System.Drawing.Point(48, 328)
        Me.chkCreditSummaryCOGS.Name = "chkCreditSummaryCOGS"
        Me.chkCreditSummaryCOGS.Size = New System.Drawing.Size(248, 20)
        Me.chkCreditSummaryCOGS.TabIndex = 304
        Me.chkCreditSummaryCOGS.Text = "Credit Summary w/COGS"
        '
        'chkOrderSummaryCOGS
        '
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance44.FontData.BoldAsString = "True"
        Appearance44.FontData.Name = "Arial"
        Appearance44.FontData.SizeInPoints = 11.0!
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOrderSummaryCOGS.Appearance = Appearance44
        Me.chkOrderSummaryCOGS.BackColor = System.Drawing.Color.White
        Me.chkOrderSummaryCOGS.BackColorInternal = System.Drawing.Color.White
        Me.chkOrderSummaryCOGS.Location = New System.Drawing.Point(48, 304)
        Me.chkOrderSummaryCOGS.Name = "chkOrderSummaryCOGS"
        Me.chkOrderSummaryCOGS.Size = New System.Drawing.Size(248, 20)
        Me.chkOrderSummaryCOGS.TabIndex = 303
        Me.chkOrderSummaryCOGS.Text = "Order Summary w/COGS"
        '
        'chkSalesTax
        '
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance45.FontData.BoldAsString = "True"
        Appearance45.FontData.Name = "Arial"
        Appearance45.FontData.SizeInPoints = 11.0!
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSalesTax.Appearance = Appearance45
        Me.chkSalesTax.BackColor = System.Drawing.Color.White
        Me.chkSalesTax.BackColorInternal = System.Drawing.Color.White
        Me.chkSalesTax.Location = New System.Drawing.Point(312, 495)
        Me.chkSalesTax.Name = "chkSalesTax"
        Me.chkSalesTax.Size = New System.Drawing.Size(248, 20)
        Me.chkSalesTax.TabIndex = 305
        Me.chkSalesTax.Text = "Sales Tax"
        '
        'chkVendorSales
        '
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance46.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance46.FontData.BoldAsString = "True"
        Appearance46.FontData.Name = "Arial"
        Appearance46.FontData.SizeInPoints = 11.0!
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVendorSales.Appearance = Appearance46
        Me.chkVendorSales.BackColor = System.Drawing.Color.White
        Me.chkVendorSales.BackColorInternal = System.Drawing.Color.White
        Me.chkVendorSales.Location = New System.Drawing.Point(48, 472)
        Me.chkVendorSales.Name = "chkVendorSales"
        Me.chkVendorSales.Size = New System.Drawing.Size(256, 20)
        Me.chkVendorSales.TabIndex = 306
        Me.chkVendorSales.Text = "Vendor Product Sales"
        '
        'chkProductSalesLastCostAlt
        '
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.FontData.Name = "Arial"
        Appearance47.FontData.SizeInPoints = 11.0!
        Appearance47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductSalesLastCostAlt.Appearance = Appearance47
        Me.chkProductSalesLastCostAlt.BackColor = System.Drawing.Color.White
        Me.chkProductSalesLastCostAlt.BackColorInternal = System.Drawing.Color.White
        Me.chkProductSalesLastCostAlt.Location = New System.Drawing.Point(312, 304)
        Me.chkProductSalesLastCostAlt.Name = "chkProductSalesLastCostAlt"
        Me.chkProductSalesLastCostAlt.Size = New System.Drawing.Size(392, 20)
        Me.chkProductSalesLastCostAlt.TabIndex = 307
        Me.chkProductSalesLastCostAlt.Text = "Product Sales w/COGS (Last Cost) Extended"
        '
        'chkWebOrderDetails
        '
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance48.FontData.BoldAsString = "True"
        Appearance48.FontData.Name = "Arial"
        Appearance48.FontData.SizeInPoints = 11.0!
        Appearance48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkWebOrderDetails.Appearance = Appearance48
        Me.chkWebOrderDetails.BackColor = System.Drawing.Color.White
        Me.chkWebOrderDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkWebOrderDetails.Location = New System.Drawing.Point(48, 544)
        Me.chkWebOrderDetails.Name = "chkWebOrderDetails"
        Me.chkWebOrderDetails.Size = New System.Drawing.Size(256, 20)
        Me.chkWebOrderDetails.TabIndex = 310
        Me.chkWebOrderDetails.Text = "Web Order Details"
        '
        'chkWebOrderBatchResidents
        '
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance49.FontData.BoldAsString = "True"
        Appearance49.FontData.Name = "Arial"
        Appearance49.FontData.SizeInPoints = 11.0!
        Appearance49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkWebOrderBatchResidents.Appearance = Appearance49
        Me.chkWebOrderBatchResidents.BackColor = System.Drawing.Color.White
        Me.chkWebOrderBatchResidents.BackColorInternal = System.Drawing.Color.White
        Me.chkWebOrderBatchResidents.Location = New System.Drawing.Point(48, 520)
        Me.chkWebOrderBatchResidents.Name = "chkWebOrderBatchResidents"
        Me.chkWebOrderBatchResidents.Size = New System.Drawing.Size(256, 20)
        Me.chkWebOrderBatchResidents.TabIndex = 309
        Me.chkWebOrderBatchResidents.Text = "Web Order Batch Residents"
        '
        'chkWebOrderBatches
        '
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance50.FontData.BoldAsString = "True"
        Appearance50.FontData.Name = "Arial"
        Appearance50.FontData.SizeInPoints = 11.0!
        Appearance50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkWebOrderBatches.Appearance = Appearance50
        Me.chkWebOrderBatches.BackColor = System.Drawing.Color.White
        Me.chkWebOrderBatches.BackColorInternal = System.Drawing.Color.White
        Me.chkWebOrderBatches.Location = New System.Drawing.Point(48, 496)
        Me.chkWebOrderBatches.Name = "chkWebOrderBatches"
        Me.chkWebOrderBatches.Size = New System.Drawing.Size(232, 20)
        Me.chkWebOrderBatches.TabIndex = 308
        Me.chkWebOrderBatches.Text = "Web Order Batches"
        '
        'chkResidentInvoiceSummary
        '
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance51.BackColor = System.Drawing.Color.White
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance51.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance51.FontData.BoldAsString = "True"
        Appearance51.FontData.Name = "Arial"
        Appearance51.FontData.SizeInPoints = 11.0!
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentInvoiceSummary.Appearance = Appearance51
        Me.chkResidentInvoiceSummary.BackColor = System.Drawing.Color.White
        Me.chkResidentInvoiceSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentInvoiceSummary.Location = New System.Drawing.Point(48, 568)
        Me.chkResidentInvoiceSummary.Name = "chkResidentInvoiceSummary"
        Me.chkResidentInvoiceSummary.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentInvoiceSummary.TabIndex = 311
        Me.chkResidentInvoiceSummary.Text = "Resident Invoice Summary"
        Me.chkResidentInvoiceSummary.Visible = False
        '
        'chkProfitMarginResidentPrice
        '
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance52.BackColor = System.Drawing.Color.White
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance52.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance52.FontData.BoldAsString = "True"
        Appearance52.FontData.Name = "Arial"
        Appearance52.FontData.SizeInPoints = 11.0!
        Appearance52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProfitMarginResidentPrice.Appearance = Appearance52
        Me.chkProfitMarginResidentPrice.BackColor = System.Drawing.Color.White
        Me.chkProfitMarginResidentPrice.BackColorInternal = System.Drawing.Color.White
        Me.chkProfitMarginResidentPrice.Location = New System.Drawing.Point(312, 544)
        Me.chkProfitMarginResidentPrice.Name = "chkProfitMarginResidentPrice"
        Me.chkProfitMarginResidentPrice.Size = New System.Drawing.Size(296, 20)
        Me.chkProfitMarginResidentPrice.TabIndex = 313
        Me.chkProfitMarginResidentPrice.Text = "Product Profit Margin (Resident Price)"
        '
        'chkProfitMarginResidentPriceAvgCost
        '
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance53.BackColor = System.Drawing.Color.White
        Appearance53.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance53.FontData.BoldAsString = "True"
        Appearance53.FontData.Name = "Arial"
        Appearance53.FontData.SizeInPoints = 11.0!
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProfitMarginResidentPriceAvgCost.Appearance = Appearance53
        Me.chkProfitMarginResidentPriceAvgCost.BackColor = System.Drawing.Color.White
        Me.chkProfitMarginResidentPriceAvgCost.BackColorInternal = System.Drawing.Color.White
        Me.chkProfitMarginResidentPriceAvgCost.Location = New System.Drawing.Point(312, 568)
        Me.chkProfitMarginResidentPriceAvgCost.Name = "chkProfitMarginResidentPriceAvgCost"
        Me.chkProfitMarginResidentPriceAvgCost.Size = New System.Drawing.Size(440, 20)
        Me.chkProfitMarginResidentPriceAvgCost.TabIndex = 314
        Me.chkProfitMarginResidentPriceAvgCost.Text = "Product Profit Margin (Resident Price & Current Avg Cost)"
        '
        'chkTaxableSalesByInvoice
        '
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance54.BackColor = System.Drawing.Color.White
        Appearance54.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance54.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance54.FontData.BoldAsString = "True"
        Appearance54.FontData.Name = "Arial"
        Appearance54.FontData.SizeInPoints = 11.0!
        Appearance54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTaxableSalesByInvoice.Appearance = Appearance54
        Me.chkTaxableSalesByInvoice.BackColor = System.Drawing.Color.White
        Me.chkTaxableSalesByInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkTaxableSalesByInvoice.Location = New System.Drawing.Point(312, 592)
        Me.chkTaxableSalesByInvoice.Name = "chkTaxableSalesByInvoice"
        Me.chkTaxableSalesByInvoice.Size = New System.Drawing.Size(248, 20)
        Me.chkTaxableSalesByInvoice.TabIndex = 315
        Me.chkTaxableSalesByInvoice.Text = "Taxable Sales By Invoice"
        '
        'chkCommissionsByCustomer
        '
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance55.FontData.BoldAsString = "True"
        Appearance55.FontData.Name = "Arial"
        Appearance55.FontData.SizeInPoints = 11.0!
        Appearance55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCommissionsByCustomer.Appearance = Appearance55
        Me.chkCommissionsByCustomer.BackColor = System.Drawing.Color.White
        Me.chkCommissionsByCustomer.BackColorInternal = System.Drawing.Color.White
        Me.chkCommissionsByCustomer.Location = New System.Drawing.Point(312, 472)
        Me.chkCommissionsByCustomer.Name = "chkCommissionsByCustomer"
        Me.chkCommissionsByCustomer.Size = New System.Drawing.Size(248, 20)
        Me.chkCommissionsByCustomer.TabIndex = 316
        Me.chkCommissionsByCustomer.Text = "Commissions by Customer"
        '
        'chkSalesTaxByCustomer
        '
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance56.FontData.BoldAsString = "True"
        Appearance56.FontData.Name = "Arial"
        Appearance56.FontData.SizeInPoints = 11.0!
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSalesTaxByCustomer.Appearance = Appearance56
        Me.chkSalesTaxByCustomer.BackColor = System.Drawing.Color.White
        Me.chkSalesTaxByCustomer.BackColorInternal = System.Drawing.Color.White
        Me.chkSalesTaxByCustomer.Location = New System.Drawing.Point(312, 520)
        Me.chkSalesTaxByCustomer.Name = "chkSalesTaxByCustomer"
        Me.chkSalesTaxByCustomer.Size = New System.Drawing.Size(248, 20)
        Me.chkSalesTaxByCustomer.TabIndex = 317
        Me.chkSalesTaxByCustomer.Text = "Sales Tax By Customer"
        '
        'ucINVSalesPrinting
        '
        Me.Controls.Add(Me.chkSalesTaxByCustomer)
        Me.Controls.Add(Me.chkCommissionsByCustomer)
        Me.Controls.Add(Me.chkTaxableSalesByInvoice)
        Me.Controls.Add(Me.chkProfitMarginResidentPriceAvgCost)
        Me.Controls.Add(Me.chkProfitMarginResidentPrice)
        Me.Controls.Add(Me.chkResidentInvoiceSummary)
        Me.Controls.Add(Me.chkWebOrderDetails)
        Me.Controls.Add(Me.chkWebOrderBatchResidents)
        Me.Controls.Add(Me.chkWebOrderBatches)
        Me.Controls.Add(Me.chkProductSalesLastCostAlt)
        Me.Controls.Add(Me.chkVendorSales)
        Me.Controls.Add(Me.chkSalesTax)
        Me.Controls.Add(Me.chkCreditSummaryCOGS)
        Me.Controls.Add(Me.chkOrderSummaryCOGS)
        Me.Controls.Add(Me.chkProductSalesQty)
        Me.Controls.Add(Me.chkProductSalesLastCost)
        Me.Controls.Add(Me.chkProductSalesAvgCost)
        Me.Controls.Add(Me.chkProductProfitCOGS)
        Me.Controls.Add(Me.chkCustomerCreditSummary)
        Me.Controls.Add(Me.lblSimple)
        Me.Controls.Add(Me.lblAdvanced)
        Me.Controls.Add(Me.chkSelectAll)
        Me.Controls.Add(Me.clbCustomers)
        Me.Controls.Add(Me.chkGroupProfitCurrentCost)
        Me.Controls.Add(Me.chkGroupProfit)
        Me.Controls.Add(Me.chkCustomerOrders)
        Me.Controls.Add(Me.chkProfitAvgCost)
        Me.Controls.Add(Me.chkCommissions)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmbQuickDates)
        Me.Controls.Add(Me.chkInvoices)
        Me.Controls.Add(Me.cmbCustomers)
        Me.Controls.Add(Me.chkProductProfitMargin)
        Me.Controls.Add(Me.chkProductSales)
        Me.Controls.Add(Me.chkCustomerSummary)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucINVSalesPrinting"
        Me.Size = New System.Drawing.Size(744, 664)
        CType(Me.chkCustomerSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductProfitMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProfitAvgCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCustomerOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupProfitCurrentCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCustomerCreditSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductProfitCOGS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductSalesAvgCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductSalesLastCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductSalesQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCreditSummaryCOGS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOrderSummaryCOGS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVendorSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductSalesLastCostAlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWebOrderDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWebOrderBatchResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWebOrderBatches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentInvoiceSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProfitMarginResidentPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProfitMarginResidentPriceAvgCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTaxableSalesByInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommissionsByCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSalesTaxByCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkTaxableSalesByInvoice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCommissionsByCustomer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSalesTaxByCustomer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
