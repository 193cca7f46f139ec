Imports Infragistics.Win.UltraWinGrid
Partial Public Class ucRestriction
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim AppearanceComboEditor4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AppearanceComboButtonAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ProductList", -1)
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TinyDescription")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyOutofStock")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalesUnit")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupOrderPriority")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortDescription", -1, Nothing, 92586266, 1, 0)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vendor5ID")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRatePercent")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupID")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastPurchaseVendor")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRate")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsQtyTracked")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vendor2ID")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortDescriptionSpanish")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StockLocation")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vendor4ID")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsKit")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrderCode", -1, Nothing, 92586266, 0, 0)
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyReorder")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastCost")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorPrice")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vendor1ID")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReorderMethod")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsOnsiteItem")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalePrice")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastPurchaseDate")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vendor3ID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Group")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupPrintPriority")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReorderWeeks")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LongDescription")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastCountDate")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtySingle", 0, Nothing, 92586266, 2, 0)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyPeriod", 1, Nothing, 92586266, 3, 0)
        Dim Appearance4A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Period", 2, Nothing, 92586266, 4, 0)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AmountSingle", 3)
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AmountPeriod", 4)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 92586266)
        Dim Appearance3A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ProductGroupList", -1)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupCode")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrderPriority")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SitePurchaseLimit")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 92586797, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrintPriority")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupID")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaxItemCode")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinItemCode")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtySingle", 0, Nothing, 92586797, 1, 0)
        Dim Appearance13A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyPeriod", 1, Nothing, 92586797, 3, 0)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Period", 2, Nothing, 92586797, 5, 0)
        Dim Appearance14A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AmountSingle", 3, Nothing, 92586797, 2, 0)
        Dim Appearance15A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AmountPeriod", 4, Nothing, 92586797, 4, 0)
        Dim Appearance16A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup2 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 92586797)
        Dim Appearance17A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17B As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19B As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance19C As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19D As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 28235735, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtySingle", 0, Nothing, 28235735, 1, 0)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyPeriod", 1, Nothing, 28235735, 3, 0)
        Dim Appearance20A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Period", 2, Nothing, 28235735, 6, 0)
        Dim Appearance19E As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AmountSingle", 3, Nothing, 28235735, 2, 0)
        Dim Appearance20B As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn1A As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AmountPeriod", 4, Nothing, 28235735, 4, 0)
        Dim Appearance20C As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2A As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyOrders", 5, Nothing, 28235735, 5, 0)
        Dim Appearance21A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup3 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 28235735)
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook3 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance27A As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Name")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Type")
        Dim Appearance21B As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucRestriction))
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        AppearanceComboEditor4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRestrictions.Appearance = AppearanceComboEditor4
        Me.cmbRestrictions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        AppearanceComboButtonAppearance1.BackColor = System.Drawing.Color.White
        AppearanceComboButtonAppearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        AppearanceComboButtonAppearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        AppearanceComboButtonAppearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbRestrictions.ButtonAppearance = AppearanceComboButtonAppearance1
        Me.cmbRestrictions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbRestrictions.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestrictions.Location = New System.Drawing.Point(152, 22)
        Me.cmbRestrictions.Name = "cmbRestrictions"
        Me.cmbRestrictions.Size = New System.Drawing.Size(264, 25)
        Me.cmbRestrictions.TabIndex = 0
        Me.cmbRestrictions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = My.Resources.Resources.warning24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdCreateNewRestriction.Appearance = Appearance4
        Me.cmdCreateNewRestriction.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.cmdCreateNewRestriction.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreateNewRestriction.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCreateNewRestriction.Location = New System.Drawing.Point(152, 88)
        Me.cmdCreateNewRestriction.Name = "cmdCreateNewRestriction"
        Me.cmdCreateNewRestriction.Size = New System.Drawing.Size(264, 40)
        Me.cmdCreateNewRestriction.TabIndex = 1
        Me.cmdCreateNewRestriction.Text = "Create a New Restriction"
        Me.cmdCreateNewRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Appearance21.TextHAlignAsString = "Center"
        Me.UltraLabel4.Appearance = Appearance21
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(232, 56)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel4.TabIndex = 192
        Me.UltraLabel4.Text = "OR"
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.Red
        Me.lblAddNewRestriction.Appearance = Appearance12
        Me.lblAddNewRestriction.BackColorInternal = System.Drawing.Color.White
        Me.lblAddNewRestriction.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddNewRestriction.Location = New System.Drawing.Point(432, 24)
        Me.lblAddNewRestriction.Name = "lblAddNewRestriction"
        Me.lblAddNewRestriction.Size = New System.Drawing.Size(176, 23)
        Me.lblAddNewRestriction.TabIndex = 115
        Me.lblAddNewRestriction.Text = "Adding Restriction"
        Me.lblAddNewRestriction.Visible = False
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.lblSSN.Appearance = Appearance13
        Me.lblSSN.BackColorInternal = System.Drawing.Color.White
        Me.lblSSN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSSN.Location = New System.Drawing.Point(8, 24)
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Size = New System.Drawing.Size(136, 21)
        Me.lblSSN.TabIndex = 18
        Me.lblSSN.Text = "Pick a Restriction:"
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.lblHide.Appearance = Appearance15
        Me.lblHide.BackColorInternal = System.Drawing.Color.White
        Me.lblHide.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHide.Location = New System.Drawing.Point(16, 128)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(584, 292)
        Me.lblHide.TabIndex = 231
        Me.lblHide.Visible = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.lblImportProductLimits)
        Me.UltraTabPageControl3.Controls.Add(Me.gridProducts)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(606, 511)
        '
        'lblImportProductLimits
        '
        Me.lblImportProductLimits.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance16.TextHAlignAsString = "Right"
        Appearance16.TextVAlignAsString = "Top"
        Me.lblImportProductLimits.Appearance = Appearance16
        Me.lblImportProductLimits.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblImportProductLimits.HotTrackAppearance = Appearance17
        Me.lblImportProductLimits.Location = New System.Drawing.Point(544, 0)
        Me.lblImportProductLimits.Name = "lblImportProductLimits"
        Me.lblImportProductLimits.Size = New System.Drawing.Size(48, 16)
        Me.lblImportProductLimits.TabIndex = 236
        Me.lblImportProductLimits.Text = "Import"
        Me.lblImportProductLimits.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'gridProducts
        '
        Me.gridProducts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridProducts.Cursor = System.Windows.Forms.Cursors.Default
        Appearance18.BackColor = System.Drawing.Color.White
        Me.gridProducts.DisplayLayout.Appearance = Appearance18
        Me.gridProducts.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn19.Header.VisiblePosition = 0
        UltraGridColumn21.Header.VisiblePosition = 2
        UltraGridColumn27.Header.VisiblePosition = 15
        UltraGridColumn26.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 22
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn11.Header.Caption = "Description"
        UltraGridColumn11.MinWidth = 100
        UltraGridColumn11.ProportionalResize = True
        UltraGridColumn11.Width = 339
        UltraGridColumn14.Header.VisiblePosition = 5
        UltraGridColumn13.Header.VisiblePosition = 23
        UltraGridColumn13.Hidden = True
        UltraGridColumn28.Header.VisiblePosition = 17
        UltraGridColumn3.Header.VisiblePosition = 25
        UltraGridColumn2.Header.VisiblePosition = 10
        UltraGridColumn29.Header.VisiblePosition = 11
        UltraGridColumn30.Header.VisiblePosition = 6
        UltraGridColumn31.Header.VisiblePosition = 14
        UltraGridColumn32.Header.VisiblePosition = 16
        UltraGridColumn33.Header.VisiblePosition = 18
        UltraGridColumn34.Header.VisiblePosition = 19
        UltraGridColumn35.Header.VisiblePosition = 20
        UltraGridColumn36.Header.VisiblePosition = 24
        UltraGridColumn37.Header.VisiblePosition = 26
        UltraGridColumn38.Header.VisiblePosition = 27
        UltraGridColumn38.Hidden = True
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance28.TextHAlignAsString = "Center"
        UltraGridColumn6.Header.Appearance = Appearance28
        UltraGridColumn6.Header.Caption = "Code"
        UltraGridColumn6.MaxWidth = 65
        UltraGridColumn6.MinWidth = 65
        UltraGridColumn39.Header.VisiblePosition = 9
        UltraGridColumn40.Header.VisiblePosition = 30
        UltraGridColumn41.Header.VisiblePosition = 31
        UltraGridColumn4.Header.VisiblePosition = 8
        UltraGridColumn42.Header.VisiblePosition = 32
        UltraGridColumn43.Header.VisiblePosition = 13
        UltraGridColumn43.Hidden = True
        UltraGridColumn44.Header.VisiblePosition = 33
        UltraGridColumn45.Header.VisiblePosition = 34
        UltraGridColumn46.Header.VisiblePosition = 35
        UltraGridColumn1.Header.VisiblePosition = 12
        UltraGridColumn47.Header.VisiblePosition = 36
        UltraGridColumn48.Header.VisiblePosition = 37
        UltraGridColumn9.Header.VisiblePosition = 1
        UltraGridColumn49.Header.VisiblePosition = 7
        UltraGridColumn50.Header.VisiblePosition = 39
        UltraGridColumn51.Header.VisiblePosition = 42
        UltraGridColumn52.Header.VisiblePosition = 43
        Appearance2.TextHAlignAsString = "Center"
        UltraGridColumn10.CellAppearance = Appearance2
        UltraGridColumn10.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Single"
        UltraGridColumn10.MaskInput = ""
        UltraGridColumn10.MaxLength = 5
        UltraGridColumn10.MaxWidth = 50
        UltraGridColumn10.MinWidth = 50
        UltraGridColumn10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Appearance4A.TextHAlignAsString = "Center"
        UltraGridColumn8.CellAppearance = Appearance4A
        UltraGridColumn8.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn8.MaxLength = 5
        UltraGridColumn8.MaxWidth = 50
        UltraGridColumn8.MinWidth = 50
        Appearance3.TextHAlignAsString = "Center"
        UltraGridColumn24.CellAppearance = Appearance3
        UltraGridColumn24.Header.Caption = "Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Span"
        UltraGridColumn24.MaxLength = 5
        UltraGridColumn24.MaxWidth = 60
        UltraGridColumn24.MinWidth = 60
        UltraGridColumn53.Header.VisiblePosition = 28
        UltraGridColumn54.Header.VisiblePosition = 29
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn19, UltraGridColumn21, UltraGridColumn27, UltraGridColumn26, UltraGridColumn5, UltraGridColumn11, UltraGridColumn14, UltraGridColumn13, UltraGridColumn28, UltraGridColumn3, UltraGridColumn2, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn6, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn4, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn1, UltraGridColumn47, UltraGridColumn48, UltraGridColumn9, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn10, UltraGridColumn8, UltraGridColumn24, UltraGridColumn53, UltraGridColumn54})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Products"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridProducts.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridProducts.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridProducts.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProducts.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridProducts.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3A.BackColor = System.Drawing.Color.Transparent
        Me.gridProducts.DisplayLayout.Override.CardAreaAppearance = Appearance3A
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridProducts.DisplayLayout.Override.CellAppearance = Appearance5
        Me.gridProducts.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridProducts.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProducts.DisplayLayout.Override.CellPadding = 0
        Me.gridProducts.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 10.0!
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance6.TextHAlignAsString = "Center"
        Me.gridProducts.DisplayLayout.Override.HeaderAppearance = Appearance6
        Me.gridProducts.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridProducts.DisplayLayout.Override.RowAlternateAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.LightGray
        Appearance8.TextVAlignAsString = "Middle"
        Me.gridProducts.DisplayLayout.Override.RowAppearance = Appearance8
        Me.gridProducts.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProducts.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance11.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance11.BorderColor = System.Drawing.Color.Black
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.gridProducts.DisplayLayout.Override.SelectedRowAppearance = Appearance11
        Me.gridProducts.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridProducts.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProducts.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance9
        Me.gridProducts.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridProducts.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridProducts.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridProducts.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridProducts.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridProducts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridProducts.Location = New System.Drawing.Point(11, 19)
        Me.gridProducts.Name = "gridProducts"
        Me.gridProducts.Size = New System.Drawing.Size(584, 473)
        Me.gridProducts.TabIndex = 235
        Me.gridProducts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.gridGroups)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(606, 511)
        '
        'gridGroups
        '
        Me.gridGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridGroups.Cursor = System.Windows.Forms.Cursors.Default
        Appearance10.BackColor = System.Drawing.Color.White
        Me.gridGroups.DisplayLayout.Appearance = Appearance10
        Me.gridGroups.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.AddButtonCaption = "ProductList"
        UltraGridBand2.ColHeaderLines = 2
        UltraGridColumn22.Header.VisiblePosition = 0
        UltraGridColumn23.Header.VisiblePosition = 8
        UltraGridColumn23.Hidden = True
        UltraGridColumn55.Header.VisiblePosition = 1
        UltraGridColumn56.Header.VisiblePosition = 2
        UltraGridColumn57.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn57.MinWidth = 100
        UltraGridColumn57.Width = 242
        UltraGridColumn58.Header.VisiblePosition = 4
        UltraGridColumn59.Header.VisiblePosition = 14
        UltraGridColumn59.Hidden = True
        UltraGridColumn60.Header.VisiblePosition = 6
        UltraGridColumn61.Header.VisiblePosition = 5
        UltraGridColumn62.Header.VisiblePosition = 9
        UltraGridColumn62.Hidden = True
        UltraGridColumn63.Header.VisiblePosition = 7
        UltraGridColumn64.Header.VisiblePosition = 11
        Appearance13A.TextHAlignAsString = "Center"
        UltraGridColumn65.CellAppearance = Appearance13A
        UltraGridColumn65.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Single"
        UltraGridColumn65.MaxLength = 5
        UltraGridColumn65.MaxWidth = 65
        UltraGridColumn65.MinWidth = 65
        UltraGridColumn65.Width = 65
        Appearance14.TextHAlignAsString = "Center"
        UltraGridColumn66.CellAppearance = Appearance14
        UltraGridColumn66.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn66.MaxLength = 5
        UltraGridColumn66.MaxWidth = 65
        UltraGridColumn66.MinWidth = 65
        UltraGridColumn66.Width = 65
        Appearance14A.TextHAlignAsString = "Center"
        UltraGridColumn67.CellAppearance = Appearance14A
        UltraGridColumn67.Header.Caption = "Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Span"
        UltraGridColumn67.MaxLength = 5
        UltraGridColumn67.MaxWidth = 60
        UltraGridColumn67.MinWidth = 60
        Appearance15A.TextHAlignAsString = "Center"
        UltraGridColumn68.CellAppearance = Appearance15A
        UltraGridColumn68.Header.Caption = "Amount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Single"
        UltraGridColumn68.MaxLength = 10
        UltraGridColumn68.MaxWidth = 75
        UltraGridColumn68.MinWidth = 75
        Appearance16A.TextHAlignAsString = "Center"
        UltraGridColumn69.CellAppearance = Appearance16A
        UltraGridColumn69.Header.Caption = "Amount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn69.MaxLength = 10
        UltraGridColumn69.MaxWidth = 75
        UltraGridColumn69.MinWidth = 75
        UltraGridColumn69.Width = 75
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn22, UltraGridColumn23, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69})
        UltraGridBand2.GroupHeadersVisible = False
        UltraGridGroup2.Header.Caption = "Groups"
        UltraGridGroup2.Key = "Receipt"
        UltraGridBand2.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup2})
        Me.gridGroups.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.gridGroups.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridGroups.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridGroups.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridGroups.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridGroups.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17A.BackColor = System.Drawing.Color.Transparent
        Me.gridGroups.DisplayLayout.Override.CardAreaAppearance = Appearance17A
        Appearance17B.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridGroups.DisplayLayout.Override.CellAppearance = Appearance17B
        Me.gridGroups.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridGroups.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridGroups.DisplayLayout.Override.CellPadding = 0
        Me.gridGroups.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance18A.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance18A.FontData.BoldAsString = "True"
        Appearance18A.FontData.Name = "Arial"
        Appearance18A.FontData.SizeInPoints = 10.0!
        Appearance18A.ForeColor = System.Drawing.Color.White
        Appearance18A.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance18A.TextHAlignAsString = "Center"
        Me.gridGroups.DisplayLayout.Override.HeaderAppearance = Appearance18A
        Me.gridGroups.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridGroups.DisplayLayout.Override.RowAlternateAppearance = Appearance19
        Appearance19A.BorderColor = System.Drawing.Color.LightGray
        Appearance19A.TextVAlignAsString = "Middle"
        Me.gridGroups.DisplayLayout.Override.RowAppearance = Appearance19A
        Me.gridGroups.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridGroups.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance19B.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance19B.BorderColor = System.Drawing.Color.Black
        Appearance19B.ForeColor = System.Drawing.Color.Black
        Me.gridGroups.DisplayLayout.Override.SelectedRowAppearance = Appearance19B
        Me.gridGroups.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridGroups.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridGroups.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance19C.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook2.Appearance = Appearance19C
        Me.gridGroups.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.gridGroups.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridGroups.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridGroups.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridGroups.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridGroups.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridGroups.Location = New System.Drawing.Point(11, 19)
        Me.gridGroups.Name = "gridGroups"
        Me.gridGroups.Size = New System.Drawing.Size(584, 473)
        Me.gridGroups.TabIndex = 236
        Me.gridGroups.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.gridTotals)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(606, 511)
        '
        'gridTotals
        '
        Me.gridTotals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridTotals.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridTotals.DataSource = Me.udsTotals
        Appearance19D.BackColor = System.Drawing.Color.White
        Me.gridTotals.DisplayLayout.Appearance = Appearance19D
        Me.gridTotals.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand3.AddButtonCaption = "ProductList"
        UltraGridBand3.ColHeaderLines = 2
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn15.MinWidth = 100
        UltraGridColumn15.Width = 177
        UltraGridColumn17.Header.VisiblePosition = 1
        Appearance20.TextHAlignAsString = "Center"
        UltraGridColumn18.CellAppearance = Appearance20
        UltraGridColumn18.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Single"
        UltraGridColumn18.MaxLength = 5
        UltraGridColumn18.MaxWidth = 65
        UltraGridColumn18.MinWidth = 65
        UltraGridColumn18.Width = 65
        Appearance20A.TextHAlignAsString = "Center"
        UltraGridColumn20.CellAppearance = Appearance20A
        UltraGridColumn20.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn20.MaxLength = 5
        UltraGridColumn20.MaxWidth = 65
        UltraGridColumn20.MinWidth = 65
        UltraGridColumn20.Width = 65
        Appearance19E.TextHAlignAsString = "Center"
        UltraGridColumn16.CellAppearance = Appearance19E
        UltraGridColumn16.Header.Caption = "Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Span"
        UltraGridColumn16.MaxLength = 5
        UltraGridColumn16.MaxWidth = 60
        UltraGridColumn16.MinWidth = 60
        Appearance20B.TextHAlignAsString = "Center"
        UltraGridColumn25.CellAppearance = Appearance20B
        UltraGridColumn25.Header.Caption = "Amount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Single"
        UltraGridColumn25.MaxLength = 10
        UltraGridColumn25.MaxWidth = 75
        UltraGridColumn25.MinWidth = 75
        Appearance20C.TextHAlignAsString = "Center"
        UltraGridColumn1A.CellAppearance = Appearance20C
        UltraGridColumn1A.Header.Caption = "Amount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn1A.MaxLength = 10
        UltraGridColumn1A.MaxWidth = 75
        UltraGridColumn1A.MinWidth = 75
        UltraGridColumn1A.Width = 75
        Appearance21A.TextHAlignAsString = "Center"
        UltraGridColumn2A.CellAppearance = Appearance21A
        UltraGridColumn2A.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orders"
        UltraGridColumn2A.MaxLength = 5
        UltraGridColumn2A.MaxWidth = 65
        UltraGridColumn2A.MinWidth = 65
        UltraGridColumn2A.Width = 65
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn15, UltraGridColumn17, UltraGridColumn18, UltraGridColumn20, UltraGridColumn16, UltraGridColumn25, UltraGridColumn1A, UltraGridColumn2A})
        UltraGridBand3.GroupHeadersVisible = False
        UltraGridGroup3.Header.Caption = "Groups"
        UltraGridGroup3.Key = "Receipt"
        UltraGridBand3.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup3})
        Me.gridTotals.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.gridTotals.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridTotals.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTotals.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridTotals.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Me.gridTotals.DisplayLayout.Override.CardAreaAppearance = Appearance22
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridTotals.DisplayLayout.Override.CellAppearance = Appearance23
        Me.gridTotals.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridTotals.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTotals.DisplayLayout.Override.CellPadding = 0
        Me.gridTotals.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 10.0!
        Appearance24.ForeColor = System.Drawing.Color.White
        Appearance24.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance24.TextHAlignAsString = "Center"
        Me.gridTotals.DisplayLayout.Override.HeaderAppearance = Appearance24
        Me.gridTotals.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridTotals.DisplayLayout.Override.RowAlternateAppearance = Appearance25
        Appearance26.BorderColor = System.Drawing.Color.LightGray
        Appearance26.TextVAlignAsString = "Middle"
        Me.gridTotals.DisplayLayout.Override.RowAppearance = Appearance26
        Me.gridTotals.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTotals.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance27.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance27.BorderColor = System.Drawing.Color.Black
        Appearance27.ForeColor = System.Drawing.Color.Black
        Me.gridTotals.DisplayLayout.Override.SelectedRowAppearance = Appearance27
        Me.gridTotals.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridTotals.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTotals.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance27A.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook3.Appearance = Appearance27A
        Me.gridTotals.DisplayLayout.ScrollBarLook = ScrollBarLook3
        Me.gridTotals.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridTotals.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTotals.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridTotals.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTotals.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTotals.Location = New System.Drawing.Point(11, 19)
        Me.gridTotals.Name = "gridTotals"
        Me.gridTotals.Size = New System.Drawing.Size(584, 473)
        Me.gridTotals.TabIndex = 237
        Me.gridTotals.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udsTotals
        '
        Me.udsTotals.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2})
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.cmdNewRule)
        Me.UltraTabPageControl4.Controls.Add(Me.txtRuleFieldHelp)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDeleteRule)
        Me.UltraTabPageControl4.Controls.Add(Me.gridRules)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(606, 511)
        '
        'cmdNewRule
        '
        Me.cmdNewRule.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance21B.BackColor = System.Drawing.Color.White
        Appearance21B.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21B.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance21B.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance21B.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance21B.Image = CType(resources.GetObject("Appearance82.Image"), Object)
        Appearance21B.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdNewRule.Appearance = Appearance21B
        Me.cmdNewRule.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdNewRule.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewRule.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNewRule.Location = New System.Drawing.Point(8, 448)
        Me.cmdNewRule.Name = "cmdNewRule"
        Me.cmdNewRule.Size = New System.Drawing.Size(96, 40)
        Me.cmdNewRule.TabIndex = 251
        Me.cmdNewRule.Text = "New"
        Me.cmdNewRule.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtRuleFieldHelp
        '
        Me.txtRuleFieldHelp.AcceptsReturn = True
        Me.txtRuleFieldHelp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.DimGray
        Me.txtRuleFieldHelp.Appearance = Appearance29
        Me.txtRuleFieldHelp.BackColor = System.Drawing.Color.White
        Me.txtRuleFieldHelp.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtRuleFieldHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
