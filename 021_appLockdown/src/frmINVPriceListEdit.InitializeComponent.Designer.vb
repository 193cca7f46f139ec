Partial Class frmINVPriceListEdit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ProductList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortDescription", -1, Nothing, 180002219, 6, 0)
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortDescriptionSpanish")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TinyDescription")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrderCode", -1, Nothing, 180002219, 5, 0)
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalePrice")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorPrice")
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRate")
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRatePercent")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ExemptAmount")
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupID")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Group")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PiecesSold")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupPrintPriority")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupOrderPriority")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsOnsiteItem")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastPurchaseDate")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastCountDate")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastPurchaseVendor")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LongDescription")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsKit")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesUnit")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WarehouseOutOfStock")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PhoneticDescription")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OnsiteAltExportCodeEnabled")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OnSiteAltExportCode")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MenuIsIndigent")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0)
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductDescription", 1)
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentPrice", 2, Nothing, 180002219, 9, 0)
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SitePrice", 3, Nothing, 180002219, 8, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxPercent", 4)
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Use", 5, Nothing, 180002219, 1, 0)
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MarkupPercent", 6, Nothing, 180002219, 16, 0)
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax", 7, Nothing, 180002219, 21, 0)
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PickList", 8, Nothing, 180002219, 7, 0)
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommissionAmount", 9, Nothing, 180002219, 11, 0)
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsAutoPrice", 10, Nothing, 180002219, 0, 0)
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ExemptAmountUnbound", 11, Nothing, 180002219, 12, 0)
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OutOfStock", 12, Nothing, 180002219, 4, 0)
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsIndigent", 13, Nothing, 180002219, 10, 0)
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax2", 14, Nothing, 180002219, 22, 0)
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax3", 15, Nothing, 180002219, 23, 0)
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tax4", 16, Nothing, 180002219, 24, 0)
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayMass", 17, Nothing, 180002219, 14, 0)
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayVolume", 18, Nothing, 180002219, 15, 0)
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActiveWeb", 19, Nothing, 180002219, 2, 0)
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WebPrice", 20, Nothing, 180002219, 17, 0)
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WebMarkupPercent", 21, Nothing, 180002219, 18, 0)
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendPrice", 22, Nothing, 180002219, 19, 0)
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendMarkupPercent", 23, Nothing, 180002219, 20, 0)
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActiveVend", 24, Nothing, 180002219, 3, 0)
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WebTax", 25, Nothing, 180002219, 25, 0)
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WebTax2", 26, Nothing, 180002219, 26, 0)
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WebTax3", 27, Nothing, 180002219, 27, 0)
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WebTax4", 28, Nothing, 180002219, 28, 0)
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxExemptAmountUnbound", 29, Nothing, 180002219, 13, 0)
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 180002219)
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblHeader = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbMarkupMethod = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMarkupPercent = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTaxPercent = New Infragistics.Win.Misc.UltraLabel()
        Me.timLoadGrid = New System.Windows.Forms.Timer(Me.components)
        Me.cmdAutoFill = New Infragistics.Win.Misc.UltraButton()
        Me.chkTax = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblPickList = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCommissions = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCommissionCalc = New Infragistics.Win.Misc.UltraLabel()
        Me.lblExemptions = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTaxRate2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtTaxRate = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTaxRate = New Infragistics.Win.Misc.UltraLabel()
        Me.lblIndigents = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSell = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAuto = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblVendorPricing = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbUsers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkTax2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTax3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTax4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWeights = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSellWeb = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTextEditor1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSearch = New Infragistics.Win.Misc.UltraLabel()
        Me.lblWarning = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSellVend = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblMarkupPercentWeb = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMarkupPercentVend = New Infragistics.Win.Misc.UltraLabel()
        Me.lblWebTaxes = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSeparateExemptions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdSaveMultiple = New Infragistics.Win.Misc.UltraButton()
        Me.gridProducts = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Products = New libLockdown.ProductList()
        Me.ProductPrices = New libLockdown.ProductPriceList()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMarkupMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSellWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSellVend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSeparateExemptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance1.TextHAlignAsString = "Left"
        Me.lblHeader.Appearance = Appearance1
        Me.lblHeader.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(8, 8)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(984, 24)
        Me.lblHeader.TabIndex = 233
        Me.lblHeader.Text = "Inventory Pricelist"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.Resources.help2_24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance2
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(774, 602)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 263
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = My.Resources.Resources.delete24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance3
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(896, 602)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.ShowFocusRect = False
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.TabStop = False
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = My.Resources.Resources.check24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance4
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(530, 602)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(1008, 661)
        Me.UltraLabel1.TabIndex = 264
        '
        'lblID
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblID.Appearance = Appearance6
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(48, 40)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(112, 21)
        Me.lblID.TabIndex = 269
        Me.lblID.Text = "Pricelist Name:"
        '
        'txtName
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtName.Appearance = Appearance7
        Me.txtName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(168, 40)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Nullable = False
        Me.txtName.Size = New System.Drawing.Size(362, 22)
        Me.txtName.TabIndex = 0
        Me.txtName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbMarkupMethod
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbMarkupMethod.Appearance = Appearance8
        Me.cmbMarkupMethod.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.cmbMarkupMethod.ButtonAppearance = Appearance9
        Me.cmbMarkupMethod.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbMarkupMethod.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarkupMethod.Location = New System.Drawing.Point(168, 64)
        Me.cmbMarkupMethod.Name = "cmbMarkupMethod"
        Me.cmbMarkupMethod.Size = New System.Drawing.Size(362, 22)
        Me.cmbMarkupMethod.TabIndex = 1
        Me.cmbMarkupMethod.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance10
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(48, 64)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel2.TabIndex = 271
        Me.UltraLabel2.Text = "Pricing Method:"
        '
        'lblMarkupPercent
        '
        Me.lblMarkupPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance11.TextHAlignAsString = "Center"
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblMarkupPercent.Appearance = Appearance11
        Me.lblMarkupPercent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMarkupPercent.HotTrackAppearance = Appearance12
        Me.lblMarkupPercent.Location = New System.Drawing.Point(709, 72)
        Me.lblMarkupPercent.Name = "lblMarkupPercent"
        Me.lblMarkupPercent.Size = New System.Drawing.Size(56, 24)
        Me.lblMarkupPercent.TabIndex = 272
        Me.lblMarkupPercent.Text = "Mark %"
        Me.lblMarkupPercent.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblTaxPercent
        '
        Me.lblTaxPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance13.TextHAlignAsString = "Center"
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblTaxPercent.Appearance = Appearance13
        Me.lblTaxPercent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTaxPercent.HotTrackAppearance = Appearance14
        Me.lblTaxPercent.Location = New System.Drawing.Point(818, 72)
        Me.lblTaxPercent.Name = "lblTaxPercent"
        Me.lblTaxPercent.Size = New System.Drawing.Size(48, 24)
        Me.lblTaxPercent.TabIndex = 273
        Me.lblTaxPercent.Text = "Tax %"
        Me.lblTaxPercent.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblTaxPercent.Visible = False
        '
        'timLoadGrid
        '
        Me.timLoadGrid.Interval = 10
        '
        'cmdAutoFill
        '
        Me.cmdAutoFill.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance15.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance15.Image = My.Resources.Resources.magic_wand24
        Appearance15.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdAutoFill.Appearance = Appearance15
        Me.cmdAutoFill.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdAutoFill.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAutoFill.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAutoFill.Location = New System.Drawing.Point(652, 602)
        Me.cmdAutoFill.Name = "cmdAutoFill"
        Me.cmdAutoFill.Size = New System.Drawing.Size(96, 40)
        Me.cmdAutoFill.TabIndex = 4
        Me.cmdAutoFill.Text = "Auto"
        Me.cmdAutoFill.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkTax
        '
        Me.chkTax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 10.0!
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.chkTax.Appearance = Appearance16
        Me.chkTax.BackColor = System.Drawing.Color.White
        Me.chkTax.BackColorInternal = System.Drawing.Color.White
        Me.chkTax.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTax.Location = New System.Drawing.Point(810, 80)
        Me.chkTax.Name = "chkTax"
        Me.chkTax.Size = New System.Drawing.Size(14, 14)
        Me.chkTax.TabIndex = 284
        '
        'lblPickList
        '
        Me.lblPickList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance17.TextHAlignAsString = "Right"
        Appearance17.TextVAlignAsString = "Middle"
        Me.lblPickList.Appearance = Appearance17
        Me.lblPickList.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPickList.HotTrackAppearance = Appearance18
        Me.lblPickList.Location = New System.Drawing.Point(904, 574)
        Me.lblPickList.Name = "lblPickList"
        Me.lblPickList.Size = New System.Drawing.Size(88, 24)
        Me.lblPickList.TabIndex = 285
        Me.lblPickList.Text = "Pick Lists"
        Me.lblPickList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblCommissions
        '
        Me.lblCommissions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance19.TextHAlignAsString = "Right"
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblCommissions.Appearance = Appearance19
        Me.lblCommissions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCommissions.HotTrackAppearance = Appearance20
        Me.lblCommissions.Location = New System.Drawing.Point(840, 574)
        Me.lblCommissions.Name = "lblCommissions"
        Me.lblCommissions.Size = New System.Drawing.Size(88, 24)
        Me.lblCommissions.TabIndex = 286
        Me.lblCommissions.Text = "Commissions"
        Me.lblCommissions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblCommissions.Visible = False
        '
        'lblCommissionCalc
        '
        Me.lblCommissionCalc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance21.TextHAlignAsString = "Center"
        Appearance21.TextVAlignAsString = "Middle"
        Me.lblCommissionCalc.Appearance = Appearance21
        Me.lblCommissionCalc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCommissionCalc.HotTrackAppearance = Appearance22
        Me.lblCommissionCalc.Location = New System.Drawing.Point(607, 72)
        Me.lblCommissionCalc.Name = "lblCommissionCalc"
        Me.lblCommissionCalc.Size = New System.Drawing.Size(96, 24)
        Me.lblCommissionCalc.TabIndex = 287
        Me.lblCommissionCalc.Text = "Calculate"
        Me.lblCommissionCalc.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblCommissionCalc.Visible = False
        '
        'lblExemptions
        '
        Me.lblExemptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance23.TextHAlignAsString = "Right"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lblExemptions.Appearance = Appearance23
        Me.lblExemptions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblExemptions.HotTrackAppearance = Appearance24
        Me.lblExemptions.Location = New System.Drawing.Point(557, 573)
        Me.lblExemptions.Name = "lblExemptions"
        Me.lblExemptions.Size = New System.Drawing.Size(75, 24)
        Me.lblExemptions.TabIndex = 288
        Me.lblExemptions.Text = "Exemptions"
        Me.lblExemptions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblTaxRate2
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ForeColor = System.Drawing.Color.DimGray
        Appearance25.TextVAlignAsString = "Bottom"
        Me.lblTaxRate2.Appearance = Appearance25
        Me.lblTaxRate2.BackColorInternal = System.Drawing.Color.White
        Me.lblTaxRate2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxRate2.Location = New System.Drawing.Point(922, 44)
        Me.lblTaxRate2.Name = "lblTaxRate2"
        Me.lblTaxRate2.Size = New System.Drawing.Size(16, 21)
        Me.lblTaxRate2.TabIndex = 292
        Me.lblTaxRate2.Text = "%"
        Me.lblTaxRate2.Visible = False
        '
        'txtTaxRate
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance26.TextHAlignAsString = "Right"
        Me.txtTaxRate.Appearance = Appearance26
        Me.txtTaxRate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTaxRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRate.Location = New System.Drawing.Point(842, 44)
        Me.txtTaxRate.MaxLength = 50
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.Nullable = False
        Me.txtTaxRate.Size = New System.Drawing.Size(80, 22)
        Me.txtTaxRate.TabIndex = 290
        Me.txtTaxRate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtTaxRate.Visible = False
        '
        'lblTaxRate
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.ForeColor = System.Drawing.Color.DimGray
        Me.lblTaxRate.Appearance = Appearance27
        Me.lblTaxRate.BackColorInternal = System.Drawing.Color.White
        Me.lblTaxRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxRate.Location = New System.Drawing.Point(730, 44)
        Me.lblTaxRate.Name = "lblTaxRate"
        Me.lblTaxRate.Size = New System.Drawing.Size(112, 21)
        Me.lblTaxRate.TabIndex = 291
        Me.lblTaxRate.Text = "Tax Rate:"
        Me.lblTaxRate.Visible = False
        '
        'lblIndigents
        '
        Me.lblIndigents.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance28.TextHAlignAsString = "Right"
        Appearance28.TextVAlignAsString = "Middle"
        Me.lblIndigents.Appearance = Appearance28
        Me.lblIndigents.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblIndigents.HotTrackAppearance = Appearance29
        Me.lblIndigents.Location = New System.Drawing.Point(800, 574)
        Me.lblIndigents.Name = "lblIndigents"
        Me.lblIndigents.Size = New System.Drawing.Size(48, 24)
        Me.lblIndigents.TabIndex = 293
        Me.lblIndigents.Text = "Indigent"
        Me.lblIndigents.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkSell
        '
        Me.chkSell.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.FontData.Name = "Arial"
        Appearance30.FontData.SizeInPoints = 10.0!
        Appearance30.ForeColor = System.Drawing.Color.DimGray
        Me.chkSell.Appearance = Appearance30
        Me.chkSell.BackColor = System.Drawing.Color.White
        Me.chkSell.BackColorInternal = System.Drawing.Color.White
        Me.chkSell.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSell.Location = New System.Drawing.Point(45, 579)
        Me.chkSell.Name = "chkSell"
        Me.chkSell.Size = New System.Drawing.Size(14, 14)
        Me.chkSell.TabIndex = 294
        '
        'chkAuto
        '
        Me.chkAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 10.0!
        Appearance31.ForeColor = System.Drawing.Color.DimGray
        Me.chkAuto.Appearance = Appearance31
        Me.chkAuto.BackColor = System.Drawing.Color.White
        Me.chkAuto.BackColorInternal = System.Drawing.Color.White
        Me.chkAuto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAuto.Location = New System.Drawing.Point(13, 579)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(14, 14)
        Me.chkAuto.TabIndex = 295
        '
        'lblVendorPricing
        '
        Me.lblVendorPricing.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance32.TextHAlignAsString = "Right"
        Appearance32.TextVAlignAsString = "Middle"
        Me.lblVendorPricing.Appearance = Appearance32
        Me.lblVendorPricing.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblVendorPricing.HotTrackAppearance = Appearance33
        Me.lblVendorPricing.Location = New System.Drawing.Point(688, 574)
        Me.lblVendorPricing.Name = "lblVendorPricing"
        Me.lblVendorPricing.Size = New System.Drawing.Size(104, 24)
        Me.lblVendorPricing.TabIndex = 296
        Me.lblVendorPricing.Text = "Use Vendor Price"
        Me.lblVendorPricing.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel12
        '
        Me.UltraLabel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.ForeColor = System.Drawing.Color.DimGray
        Appearance34.TextHAlignAsString = "Left"
        Me.UltraLabel12.Appearance = Appearance34
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(168, 576)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(96, 16)
        Me.UltraLabel12.TabIndex = 325
        Me.UltraLabel12.Text = "Allow Access:"
        '
        'cmbUsers
        '
        Me.cmbUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbUsers.Appearance = Appearance35
        Me.cmbUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.cmbUsers.ButtonAppearance = Appearance36
        Me.cmbUsers.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUsers.Location = New System.Drawing.Point(264, 574)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Size = New System.Drawing.Size(160, 22)
        Me.cmbUsers.TabIndex = 324
        Me.cmbUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkTax2
        '
        Me.chkTax2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Arial"
        Appearance37.FontData.SizeInPoints = 10.0!
        Appearance37.ForeColor = System.Drawing.Color.DimGray
        Me.chkTax2.Appearance = Appearance37
        Me.chkTax2.BackColor = System.Drawing.Color.White
        Me.chkTax2.BackColorInternal = System.Drawing.Color.White
        Me.chkTax2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTax2.Location = New System.Drawing.Point(858, 80)
        Me.chkTax2.Name = "chkTax2"
        Me.chkTax2.Size = New System.Drawing.Size(14, 14)
        Me.chkTax2.TabIndex = 326
        '
        'chkTax3
        '
        Me.chkTax3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.FontData.Name = "Arial"
        Appearance38.FontData.SizeInPoints = 10.0!
        Appearance38.ForeColor = System.Drawing.Color.DimGray
        Me.chkTax3.Appearance = Appearance38
        Me.chkTax3.BackColor = System.Drawing.Color.White
        Me.chkTax3.BackColorInternal = System.Drawing.Color.White
        Me.chkTax3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTax3.Location = New System.Drawing.Point(900, 80)
        Me.chkTax3.Name = "chkTax3"
        Me.chkTax3.Size = New System.Drawing.Size(14, 14)
        Me.chkTax3.TabIndex = 327
        '
        'chkTax4
        '
        Me.chkTax4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.FontData.Name = "Arial"
        Appearance39.FontData.SizeInPoints = 10.0!
        Appearance39.ForeColor = System.Drawing.Color.DimGray
        Me.chkTax4.Appearance = Appearance39
        Me.chkTax4.BackColor = System.Drawing.Color.White
        Me.chkTax4.BackColorInternal = System.Drawing.Color.White
        Me.chkTax4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTax4.Location = New System.Drawing.Point(946, 80)
        Me.chkTax4.Name = "chkTax4"
        Me.chkTax4.Size = New System.Drawing.Size(14, 14)
        Me.chkTax4.TabIndex = 328
        '
        'lblWeights
        '
        Me.lblWeights.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance40.TextHAlignAsString = "Right"
        Appearance40.TextVAlignAsString = "Middle"
        Me.lblWeights.Appearance = Appearance40
        Me.lblWeights.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblWeights.HotTrackAppearance = Appearance41
        Me.lblWeights.Location = New System.Drawing.Point(634, 574)
        Me.lblWeights.Name = "lblWeights"
        Me.lblWeights.Size = New System.Drawing.Size(48, 24)
        Me.lblWeights.TabIndex = 329
        Me.lblWeights.Text = "Weight"
        Me.lblWeights.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkSellWeb
        '
        Me.chkSellWeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.FontData.BoldAsString = "True"
        Appearance42.FontData.Name = "Arial"
        Appearance42.FontData.SizeInPoints = 10.0!
        Appearance42.ForeColor = System.Drawing.Color.DimGray
        Me.chkSellWeb.Appearance = Appearance42
        Me.chkSellWeb.BackColor = System.Drawing.Color.White
        Me.chkSellWeb.BackColorInternal = System.Drawing.Color.White
        Me.chkSellWeb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSellWeb.Location = New System.Drawing.Point(75, 579)
        Me.chkSellWeb.Name = "chkSellWeb"
        Me.chkSellWeb.Size = New System.Drawing.Size(14, 14)
        Me.chkSellWeb.TabIndex = 330
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance43.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance43.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.UltraButton1.Appearance = Appearance43
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.UltraButton1.Enabled = False
        Me.UltraButton1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraButton1.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton1.Location = New System.Drawing.Point(400, 606)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(96, 40)
        Me.UltraButton1.TabIndex = 263
        Me.UltraButton1.TabStop = False
        Me.UltraButton1.Text = "Help"
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton2
        '
        Me.UltraButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance44.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance44.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.UltraButton2.Appearance = Appearance44
        Me.UltraButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.UltraButton2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraButton2.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton2.Location = New System.Drawing.Point(536, 606)
        Me.UltraButton2.Name = "UltraButton2"
        Me.UltraButton2.ShowFocusRect = False
        Me.UltraButton2.Size = New System.Drawing.Size(96, 40)
        Me.UltraButton2.TabIndex = 5
        Me.UltraButton2.TabStop = False
        Me.UltraButton2.Text = "Close"
        Me.UltraButton2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance45
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(1008, 661)
        Me.UltraLabel3.TabIndex = 264
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance46.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSearch.Appearance = Appearance46
        Me.txtSearch.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSearch.Location = New System.Drawing.Point(72, 614)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(192, 19)
        Me.txtSearch.TabIndex = 332
        Me.txtSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTextEditor1
        '
        Appearance47.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UltraTextEditor1.Appearance = Appearance47
        Me.UltraTextEditor1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraTextEditor1.Location = New System.Drawing.Point(72, 488)
        Me.UltraTextEditor1.Name = "UltraTextEditor1"
        Me.UltraTextEditor1.Size = New System.Drawing.Size(192, 19)
        Me.UltraTextEditor1.TabIndex = 332
        Me.UltraTextEditor1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance48
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 488)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel4.TabIndex = 331
        Me.UltraLabel4.Text = "Search"
        '
        'lblSearch
        '
        Me.lblSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance49.ForeColor = System.Drawing.Color.DimGray
        Appearance49.TextHAlignAsString = "Left"
        Me.lblSearch.Appearance = Appearance49
        Me.lblSearch.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(16, 614)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(56, 16)
        Me.lblSearch.TabIndex = 333
        Me.lblSearch.Text = "Search:"
        '
        'lblWarning
        '
        Me.lblWarning.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance50.ForeColor = System.Drawing.Color.Red
        Appearance50.TextHAlignAsString = "Left"
        Me.lblWarning.Appearance = Appearance50
        Me.lblWarning.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWarning.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.Location = New System.Drawing.Point(696, 12)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(296, 24)
        Me.lblWarning.TabIndex = 334
        Me.lblWarning.Text = "*** WARNING *** (Click Here)"
        '
        'chkSellVend
        '
        Me.chkSellVend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance51.BackColor = System.Drawing.Color.White
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance51.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance51.FontData.BoldAsString = "True"
        Appearance51.FontData.Name = "Arial"
        Appearance51.FontData.SizeInPoints = 10.0!
        Appearance51.ForeColor = System.Drawing.Color.DimGray
        Me.chkSellVend.Appearance = Appearance51
        Me.chkSellVend.BackColor = System.Drawing.Color.White
        Me.chkSellVend.BackColorInternal = System.Drawing.Color.White
        Me.chkSellVend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSellVend.Location = New System.Drawing.Point(106, 579)
        Me.chkSellVend.Name = "chkSellVend"
        Me.chkSellVend.Size = New System.Drawing.Size(14, 14)
        Me.chkSellVend.TabIndex = 335
        Me.chkSellVend.Visible = False
        '
        'lblMarkupPercentWeb
        '
        Me.lblMarkupPercentWeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance52.BackColor = System.Drawing.Color.White
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance52.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance52.TextHAlignAsString = "Center"
        Appearance52.TextVAlignAsString = "Middle"
        Me.lblMarkupPercentWeb.Appearance = Appearance52
        Me.lblMarkupPercentWeb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMarkupPercentWeb.HotTrackAppearance = Appearance53
        Me.lblMarkupPercentWeb.Location = New System.Drawing.Point(829, 72)
        Me.lblMarkupPercentWeb.Name = "lblMarkupPercentWeb"
        Me.lblMarkupPercentWeb.Size = New System.Drawing.Size(56, 24)
        Me.lblMarkupPercentWeb.TabIndex = 336
        Me.lblMarkupPercentWeb.Text = "Web %"
        Me.lblMarkupPercentWeb.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblMarkupPercentWeb.Visible = False
        '
        'lblMarkupPercentVend
        '
        Me.lblMarkupPercentVend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance54.BackColor = System.Drawing.Color.White
        Appearance54.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance54.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance54.TextHAlignAsString = "Center"
        Appearance54.TextVAlignAsString = "Middle"
        Me.lblMarkupPercentVend.Appearance = Appearance54
        Me.lblMarkupPercentVend.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMarkupPercentVend.HotTrackAppearance = Appearance55
        Me.lblMarkupPercentVend.Location = New System.Drawing.Point(829, 72)
        Me.lblMarkupPercentVend.Name = "lblMarkupPercentVend"
        Me.lblMarkupPercentVend.Size = New System.Drawing.Size(56, 24)
        Me.lblMarkupPercentVend.TabIndex = 337
        Me.lblMarkupPercentVend.Text = "Vend %"
        Me.lblMarkupPercentVend.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblMarkupPercentVend.Visible = False
        '
        'lblWebTaxes
        '
        Me.lblWebTaxes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance56.TextHAlignAsString = "Right"
        Appearance56.TextVAlignAsString = "Middle"
        Me.lblWebTaxes.Appearance = Appearance56
        Me.lblWebTaxes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblWebTaxes.HotTrackAppearance = Appearance57
        Me.lblWebTaxes.Location = New System.Drawing.Point(840, 574)
        Me.lblWebTaxes.Name = "lblWebTaxes"
        Me.lblWebTaxes.Size = New System.Drawing.Size(88, 24)
        Me.lblWebTaxes.TabIndex = 338
        Me.lblWebTaxes.Text = "Web Taxes"
        Me.lblWebTaxes.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkSeparateExemptions
        '
        Me.chkSeparateExemptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance58.BackColor = System.Drawing.Color.White
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance58.FontData.BoldAsString = "True"
        Appearance58.FontData.Name = "Arial"
        Appearance58.FontData.SizeInPoints = 10.0!
        Appearance58.ForeColor = System.Drawing.Color.DimGray
        Me.chkSeparateExemptions.Appearance = Appearance58
        Me.chkSeparateExemptions.BackColor = System.Drawing.Color.White
        Me.chkSeparateExemptions.BackColorInternal = System.Drawing.Color.White
        Me.chkSeparateExemptions.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSeparateExemptions.Location = New System.Drawing.Point(466, 579)
        Me.chkSeparateExemptions.Name = "chkSeparateExemptions"
        Me.chkSeparateExemptions.Size = New System.Drawing.Size(85, 14)
        Me.chkSeparateExemptions.TabIndex = 339
        Me.chkSeparateExemptions.Text = "Separate"
        Me.chkSeparateExemptions.Visible = False
        '
        'cmdSaveMultiple
        '
        Me.cmdSaveMultiple.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance59.BackColor = System.Drawing.Color.White
        Appearance59.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance59.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance59.Image = My.Resources.Resources.checkmult
        Appearance59.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSaveMultiple.Appearance = Appearance59
        Me.cmdSaveMultiple.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSaveMultiple.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveMultiple.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSaveMultiple.Location = New System.Drawing.Point(530, 602)
        Me.cmdSaveMultiple.Name = "cmdSaveMultiple"
        Me.cmdSaveMultiple.Size = New System.Drawing.Size(96, 40)
        Me.cmdSaveMultiple.TabIndex = 3
        Me.cmdSaveMultiple.Text = "Save"
        Me.cmdSaveMultiple.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSaveMultiple.Visible = False
        '
        'gridProducts
        '
        Me.gridProducts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridProducts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridProducts.DataSource = Me.Products
        Appearance60.BackColor = System.Drawing.Color.White
        Me.gridProducts.DisplayLayout.Appearance = Appearance60
        Me.gridProducts.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance61.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn1.CellAppearance = Appearance61
        UltraGridColumn1.Header.VisiblePosition = 53
        UltraGridColumn1.TabStop = False
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance62.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn2.CellAppearance = Appearance62
        UltraGridColumn2.Header.Caption = "Description"
        UltraGridColumn2.TabStop = False
        UltraGridColumn2.Width = 636
        UltraGridColumn3.Header.VisiblePosition = 12
        UltraGridColumn4.Header.VisiblePosition = 0
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance63.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn5.CellAppearance = Appearance63
        UltraGridColumn5.Header.Caption = "Code"
        UltraGridColumn5.MaxWidth = 65
        UltraGridColumn5.MinWidth = 65
        UltraGridColumn5.TabStop = False
        UltraGridColumn5.Width = 65
        UltraGridColumn6.Header.VisiblePosition = 55
        UltraGridColumn7.Header.VisiblePosition = 60
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance64.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn8.CellAppearance = Appearance64
        UltraGridColumn8.Header.VisiblePosition = 26
        UltraGridColumn8.TabStop = False
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance65.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn9.CellAppearance = Appearance65
        UltraGridColumn9.Header.VisiblePosition = 3
        UltraGridColumn9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn9.TabStop = False
        UltraGridColumn10.Header.VisiblePosition = 56
        Appearance66.TextHAlignAsString = "Right"
        UltraGridColumn11.CellAppearance = Appearance66
        UltraGridColumn11.Header.Caption = "Exempt"
        UltraGridColumn11.Header.VisiblePosition = 18
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.MaxWidth = 70
        UltraGridColumn11.MinWidth = 70
        UltraGridColumn12.Header.VisiblePosition = 36
        UltraGridColumn13.Header.VisiblePosition = 62
        UltraGridColumn14.Header.VisiblePosition = 16
        UltraGridColumn15.Header.VisiblePosition = 50
        UltraGridColumn16.Header.VisiblePosition = 63
        UltraGridColumn17.Header.VisiblePosition = 6
        UltraGridColumn18.Header.VisiblePosition = 22
        UltraGridColumn19.Header.VisiblePosition = 61
        UltraGridColumn20.Header.VisiblePosition = 49
        UltraGridColumn20.TabStop = False
        UltraGridColumn21.Header.VisiblePosition = 40
        UltraGridColumn22.Header.VisiblePosition = 59
        UltraGridColumn23.Header.VisiblePosition = 64
        UltraGridColumn23.TabStop = False
        UltraGridColumn24.Header.VisiblePosition = 54
        UltraGridColumn25.Header.VisiblePosition = 11
        UltraGridColumn26.Header.VisiblePosition = 20
        UltraGridColumn27.Header.VisiblePosition = 52
        UltraGridColumn28.Header.VisiblePosition = 28
        UltraGridColumn29.Header.VisiblePosition = 30
        UltraGridColumn30.Header.VisiblePosition = 34
        UltraGridColumn31.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance67.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn31.CellAppearance = Appearance67
        UltraGridColumn31.Header.VisiblePosition = 32
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.TabStop = False
        UltraGridColumn32.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance68.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn32.CellAppearance = Appearance68
        UltraGridColumn32.Header.VisiblePosition = 51
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.TabStop = False
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance69.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn33.CellAppearance = Appearance69
        UltraGridColumn33.Header.VisiblePosition = 57
        UltraGridColumn33.Hidden = True
        UltraGridColumn33.TabStop = False
        UltraGridColumn34.Header.VisiblePosition = 48
        UltraGridColumn35.Header.VisiblePosition = 9
        UltraGridColumn36.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance70.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn36.CellAppearance = Appearance70
        UltraGridColumn36.Header.VisiblePosition = 58
        UltraGridColumn36.TabStop = False
        UltraGridColumn36.Width = 493
        UltraGridColumn37.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance71.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn37.CellAppearance = Appearance71
        UltraGridColumn37.Header.Caption = "Description"
        UltraGridColumn37.Header.VisiblePosition = 14
        UltraGridColumn37.TabStop = False
        UltraGridColumn37.Width = 302
        Appearance72.TextHAlignAsString = "Right"
        UltraGridColumn38.CellAppearance = Appearance72
        UltraGridColumn38.DataType = GetType(Double)
        UltraGridColumn38.Format = "C"
        UltraGridColumn38.Header.Caption = "Resident" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Price"
        UltraGridColumn38.MaxWidth = 70
        UltraGridColumn38.MinWidth = 70
        UltraGridColumn38.Width = 70
        Appearance73.TextHAlignAsString = "Right"
        UltraGridColumn39.CellAppearance = Appearance73
        UltraGridColumn39.DataType = GetType(Double)
        UltraGridColumn39.Format = "C"
        UltraGridColumn39.Header.Caption = "Site" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Price"
        UltraGridColumn39.MaxWidth = 52
        UltraGridColumn39.MinWidth = 52
        UltraGridColumn39.Width = 52
        Appearance74.TextHAlignAsString = "Right"
        UltraGridColumn40.CellAppearance = Appearance74
        UltraGridColumn40.DataType = GetType(Double)
        UltraGridColumn40.Header.Caption = "Tax" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%"
        UltraGridColumn40.Header.VisiblePosition = 24
        UltraGridColumn40.MaxWidth = 70
        UltraGridColumn40.MinWidth = 70
        UltraGridColumn40.TabStop = False
        UltraGridColumn40.Width = 70
        UltraGridColumn41.DataType = GetType(Boolean)
        UltraGridColumn41.Header.Caption = "Sell"
        UltraGridColumn41.MaxWidth = 45
        UltraGridColumn41.MinWidth = 45
        UltraGridColumn41.Width = 45
        Appearance75.TextHAlignAsString = "Right"
        UltraGridColumn42.CellAppearance = Appearance75
        UltraGridColumn42.DataType = GetType(Double)
        UltraGridColumn42.Header.Caption = "Mark" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%"
        UltraGridColumn42.MaxWidth = 40
        UltraGridColumn42.MinWidth = 40
        UltraGridColumn43.DataType = GetType(Boolean)
        UltraGridColumn43.MaxWidth = 45
        UltraGridColumn43.MinWidth = 45
        Appearance76.TextHAlignAsString = "Center"
        UltraGridColumn44.CellAppearance = Appearance76
        UltraGridColumn44.Header.Caption = "Pick" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "List"
        UltraGridColumn44.Hidden = True
        UltraGridColumn44.MaxWidth = 55
        UltraGridColumn44.MinWidth = 55
        Appearance77.TextHAlignAsString = "Right"
        UltraGridColumn45.CellAppearance = Appearance77
        UltraGridColumn45.DataType = GetType(Double)
        UltraGridColumn45.Header.Caption = "Commissionable" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Amount"
        UltraGridColumn45.Hidden = True
        UltraGridColumn45.MaxWidth = 125
        UltraGridColumn45.MinWidth = 125
        UltraGridColumn46.DataType = GetType(Boolean)
        Appearance78.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn46.Header.Appearance = Appearance78
        UltraGridColumn46.Header.Caption = ""
        UltraGridColumn46.MaxWidth = 21
        UltraGridColumn46.MinWidth = 21
        UltraGridColumn46.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn46.Width = 21
        Appearance79.TextHAlignAsString = "Right"
        UltraGridColumn47.CellAppearance = Appearance79
        UltraGridColumn47.DataType = GetType(Double)
        UltraGridColumn47.Header.Caption = "Exempt"
        UltraGridColumn47.Hidden = True
        UltraGridColumn47.MaxWidth = 70
        UltraGridColumn47.MinWidth = 70
        Appearance80.TextHAlignAsString = "Right"
        UltraGridColumn48.CellAppearance = Appearance80
        UltraGridColumn48.DataType = GetType(Boolean)
        UltraGridColumn48.Header.Caption = "Out Of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stock"
        UltraGridColumn48.MaxWidth = 60
        UltraGridColumn48.MinWidth = 60
        UltraGridColumn48.Width = 60
        UltraGridColumn49.DataType = GetType(Boolean)
        UltraGridColumn49.Header.Caption = "Indigent"
        UltraGridColumn49.Hidden = True
        UltraGridColumn49.Width = 60
        UltraGridColumn50.DataType = GetType(Boolean)
        UltraGridColumn50.Header.Caption = "Tax 2"
        UltraGridColumn50.MaxWidth = 45
        UltraGridColumn50.MinWidth = 45
        UltraGridColumn50.Width = 45
        UltraGridColumn51.DataType = GetType(Boolean)
        UltraGridColumn51.Header.Caption = "Tax 3"
        UltraGridColumn51.MaxWidth = 45
        UltraGridColumn51.MinWidth = 45
        UltraGridColumn51.Width = 45
        UltraGridColumn52.DataType = GetType(Boolean)
        UltraGridColumn52.Header.Caption = "Tax 4"
        UltraGridColumn52.MaxWidth = 45
        UltraGridColumn52.MinWidth = 45
        UltraGridColumn52.Width = 45
        UltraGridColumn53.DataType = GetType(Double)
        UltraGridColumn53.Header.Caption = "Mass"
        UltraGridColumn53.Hidden = True
        UltraGridColumn53.MaxWidth = 75
        UltraGridColumn53.MinWidth = 75
        UltraGridColumn53.Width = 75
        UltraGridColumn54.DataType = GetType(Double)
        UltraGridColumn54.Header.Caption = "Volume"
        UltraGridColumn54.Hidden = True
        UltraGridColumn54.MaxWidth = 85
        UltraGridColumn54.MinWidth = 85
        UltraGridColumn54.Width = 85
        UltraGridColumn55.DataType = GetType(Boolean)
        UltraGridColumn55.Header.Caption = "Sell On" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Web"
        UltraGridColumn55.Hidden = True
        UltraGridColumn55.MaxWidth = 60
        UltraGridColumn55.MinWidth = 60
        UltraGridColumn55.Width = 60
        Appearance81.TextHAlignAsString = "Right"
        UltraGridColumn56.CellAppearance = Appearance81
        UltraGridColumn56.DataType = GetType(Double)
        UltraGridColumn56.Format = "C"
        UltraGridColumn56.Header.Caption = "Web" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Price"
        UltraGridColumn56.Hidden = True
        UltraGridColumn56.MaxWidth = 70
        UltraGridColumn56.MinWidth = 70
        UltraGridColumn56.Width = 70
        Appearance82.TextHAlignAsString = "Right"
        UltraGridColumn57.CellAppearance = Appearance82
        UltraGridColumn57.DataType = GetType(Double)
        UltraGridColumn57.Header.Caption = "Web" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%"
        UltraGridColumn57.Hidden = True
        UltraGridColumn57.MaxWidth = 40
        UltraGridColumn57.MinWidth = 40
        UltraGridColumn57.Width = 40
        Appearance83.TextHAlignAsString = "Right"
        UltraGridColumn58.CellAppearance = Appearance83
        UltraGridColumn58.DataType = GetType(Double)
        UltraGridColumn58.Format = "C"
        UltraGridColumn58.Header.Caption = "Vend" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Price"
        UltraGridColumn58.Hidden = True
        UltraGridColumn58.MaxWidth = 70
        UltraGridColumn58.MinWidth = 70
        UltraGridColumn58.Width = 70
        Appearance84.TextHAlignAsString = "Right"
        UltraGridColumn59.CellAppearance = Appearance84
        UltraGridColumn59.DataType = GetType(Double)
        UltraGridColumn59.Header.Caption = "Vend" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%"
        UltraGridColumn59.Hidden = True
        UltraGridColumn59.MaxWidth = 40
        UltraGridColumn59.MinWidth = 40
        UltraGridColumn59.Width = 40
        UltraGridColumn60.DataType = GetType(Boolean)
        UltraGridColumn60.Header.Caption = "Vendable"
        UltraGridColumn60.Hidden = True
        UltraGridColumn60.MaxWidth = 70
        UltraGridColumn60.MinWidth = 70
        UltraGridColumn60.Width = 70
        UltraGridColumn61.DataType = GetType(Boolean)
        UltraGridColumn61.Header.Caption = "Web" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tax"
        UltraGridColumn61.MaxWidth = 45
        UltraGridColumn61.MinWidth = 45
        UltraGridColumn61.Width = 45
        UltraGridColumn62.DataType = GetType(Boolean)
        UltraGridColumn62.Header.Caption = "Web" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tax 2"
        UltraGridColumn62.MaxWidth = 45
        UltraGridColumn62.MinWidth = 45
        UltraGridColumn62.Width = 45
        UltraGridColumn63.DataType = GetType(Boolean)
        UltraGridColumn63.Header.Caption = "Web" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tax 3"
        UltraGridColumn63.MaxWidth = 45
        UltraGridColumn63.MinWidth = 45
        UltraGridColumn63.Width = 45
        UltraGridColumn64.DataType = GetType(Boolean)
        UltraGridColumn64.Header.Caption = "Web" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tax 4"
        UltraGridColumn64.MaxWidth = 45
        UltraGridColumn64.MinWidth = 45
        UltraGridColumn64.Width = 45
        Appearance85.TextHAlignAsString = "Right"
        UltraGridColumn65.CellAppearance = Appearance85
        UltraGridColumn65.DataType = GetType(Double)
        UltraGridColumn65.Header.Caption = "Tax" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exempt"
        UltraGridColumn65.Hidden = True
        UltraGridColumn65.MaxWidth = 70
        UltraGridColumn65.MinWidth = 70
        UltraGridColumn65.Width = 70
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Prices"
        UltraGridGroup1.Key = "Receipt"
        UltraGridGroup1.RowLayoutGroupInfo.LabelSpan = 1
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridProducts.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridProducts.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridProducts.DisplayLayout.MaxRowScrollRegions = 1
        Appearance86.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance86.BorderColor = System.Drawing.Color.Black
        Appearance86.ForeColor = System.Drawing.Color.Black
        Me.gridProducts.DisplayLayout.Override.ActiveRowAppearance = Appearance86
        Me.gridProducts.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridProducts.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProducts.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance87.BackColor = System.Drawing.Color.Transparent
        Me.gridProducts.DisplayLayout.Override.CardAreaAppearance = Appearance87
        Me.gridProducts.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridProducts.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridProducts.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance88.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance88.FontData.BoldAsString = "True"
        Appearance88.FontData.Name = "Arial"
        Appearance88.FontData.SizeInPoints = 10.0!
        Appearance88.ForeColor = System.Drawing.Color.White
        Appearance88.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Tiled
        Appearance88.TextHAlignAsString = "Center"
        Me.gridProducts.DisplayLayout.Override.HeaderAppearance = Appearance88
        Me.gridProducts.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance89.BorderColor = System.Drawing.Color.LightGray
        Appearance89.TextVAlignAsString = "Middle"
        Me.gridProducts.DisplayLayout.Override.RowAppearance = Appearance89
        Me.gridProducts.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance90.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance90.BorderColor = System.Drawing.Color.Black
        Appearance90.ForeColor = System.Drawing.Color.Black
        Me.gridProducts.DisplayLayout.Override.SelectedRowAppearance = Appearance90
        Me.gridProducts.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProducts.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProducts.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProducts.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance91.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance91
        Me.gridProducts.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridProducts.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.gridProducts.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridProducts.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridProducts.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridProducts.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridProducts.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridProducts.Location = New System.Drawing.Point(8, 96)
        Me.gridProducts.Name = "gridProducts"
        Me.gridProducts.Size = New System.Drawing.Size(986, 478)
        Me.gridProducts.TabIndex = 2
        Me.gridProducts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Products
        '
        Me.Products.DBSaveReload = True
        '
        'ProductPrices
        '
        Me.ProductPrices.DBSaveReload = True
        '
        'frmINVPriceListEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1008, 661)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.chkSeparateExemptions)
        Me.Controls.Add(Me.lblIndigents)
        Me.Controls.Add(Me.lblWebTaxes)
        Me.Controls.Add(Me.lblMarkupPercentVend)
        Me.Controls.Add(Me.lblMarkupPercentWeb)
        Me.Controls.Add(Me.chkSellVend)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.chkSellWeb)
        Me.Controls.Add(Me.lblWeights)
        Me.Controls.Add(Me.lblMarkupPercent)
        Me.Controls.Add(Me.chkTax4)
        Me.Controls.Add(Me.chkTax3)
        Me.Controls.Add(Me.chkTax2)
        Me.Controls.Add(Me.UltraLabel12)
        Me.Controls.Add(Me.cmbUsers)
        Me.Controls.Add(Me.gridProducts)
        Me.Controls.Add(Me.lblVendorPricing)
        Me.Controls.Add(Me.chkAuto)
        Me.Controls.Add(Me.chkSell)
        Me.Controls.Add(Me.lblTaxRate2)
        Me.Controls.Add(Me.txtTaxRate)
        Me.Controls.Add(Me.lblTaxRate)
        Me.Controls.Add(Me.lblExemptions)
        Me.Controls.Add(Me.lblCommissionCalc)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.lblCommissions)
        Me.Controls.Add(Me.lblPickList)
        Me.Controls.Add(Me.chkTax)
        Me.Controls.Add(Me.cmdAutoFill)
        Me.Controls.Add(Me.lblTaxPercent)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cmbMarkupMethod)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdSaveMultiple)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraButton1)
        Me.Controls.Add(Me.UltraButton2)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraTextEditor1)
        Me.Controls.Add(Me.UltraLabel4)
        Me.MinimumSize = New System.Drawing.Size(1024, 700)
        Me.Name = "frmINVPriceListEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pricelist"
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMarkupMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAuto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSellWeb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSellVend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSeparateExemptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
