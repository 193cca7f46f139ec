<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucINVAdjustmentEdit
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
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ProductList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortDescription", -1, Nothing, 1834093079, 2, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortDescriptionSpanish")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TinyDescription")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrderCode", -1, Nothing, 1834093079, 0, 0)
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalePrice")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorPrice")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRate")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRatePercent")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ExemptAmount")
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
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyAvailable", 1, Nothing, 1834093079, 3, 0)
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyAdjust", 2, Nothing, 1834093079, 7, 0)
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewOnHand", 3, Nothing, 1834093079, 8, 0)
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PieceCost", 4, Nothing, 1834093079, 9, 0)
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Total Cost", 5, Nothing, 1834093079, 10, 0)
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CaseQty", 6, Nothing, 1834093079, 4, 0)
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CaseAdjustQty", 7, Nothing, 1834093079, 5, 0)
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PieceAdjustQty", 8, Nothing, 1834093079, 6, 0)
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StockLocation", 9, Nothing, 1834093079, 1, 0)
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 1834093079)
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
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
        Me.cmbReason = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.gridDetails = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Products = New libLockdown.ProductList()
        Me.timLoadGrid = New System.Windows.Forms.Timer(Me.components)
        Me.lblShowBulk = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInventoryLocations = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblInventoryLocation = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbAdjustmentReasonCode = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblAdjustmentReasonCode = New Infragistics.Win.Misc.UltraLabel()
        Me.lblImport = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblSearch = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New ucIntegerEdit()
        Me.nmReference = New ucIntegerEdit()
        CType(Me.cmbReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInventoryLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAdjustmentReasonCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmReference, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbReason
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbReason.Appearance = Appearance1
        Me.cmbReason.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.SystemColors.Control
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbReason.ButtonAppearance = Appearance2
        Me.cmbReason.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbReason.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReason.Location = New System.Drawing.Point(120, 48)
        Me.cmbReason.Name = "cmbReason"
        Me.cmbReason.Size = New System.Drawing.Size(304, 22)
        Me.cmbReason.TabIndex = 0
        Me.cmbReason.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(520, 24)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel3.TabIndex = 284
        Me.UltraLabel3.Text = "Reference:"
        '
        'UltraLabel5
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance4.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance4
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(348, 24)
        Me.UltraLabel5.TabIndex = 282
        Me.UltraLabel5.Text = "Inventory Adjustment"
        '
        'lblID
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.lblID.Appearance = Appearance5
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(40, 48)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(112, 21)
        Me.lblID.TabIndex = 281
        Me.lblID.Text = "Reason:"
        '
        'UltraLabel2
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance6
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel2.TabIndex = 283
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(56, 416)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(72, 21)
        Me.UltraLabel1.TabIndex = 289
        Me.UltraLabel1.Text = "Notes:"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance8.Image = My.Resources.Resources.help2_24
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance8
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(248, 480)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 5
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance9.Image = My.Resources.Resources.delete24
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance9
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(400, 480)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 6
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance10.Image = My.Resources.Resources.check24
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance10
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(104, 480)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance11
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(136, 392)
        Me.txtComment.MaxLength = 1000
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Nullable = False
        Me.txtComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(464, 72)
        Me.txtComment.TabIndex = 3
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridDetails
        '
        Me.gridDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridDetails.DataSource = Me.Products
        Appearance12.BackColor = System.Drawing.Color.White
        Me.gridDetails.DisplayLayout.Appearance = Appearance12
        Me.gridDetails.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn1.CellAppearance = Appearance13
        UltraGridColumn1.Header.VisiblePosition = 29
        UltraGridColumn1.TabStop = False
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn2.CellAppearance = Appearance14
        UltraGridColumn2.Header.Caption = "Description"
        UltraGridColumn2.TabStop = False
        UltraGridColumn2.Width = 8
        UltraGridColumn3.Header.VisiblePosition = 22
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn5.CellAppearance = Appearance15
        UltraGridColumn5.Header.Caption = "Code"
        UltraGridColumn5.MaxWidth = 65
        UltraGridColumn5.MinWidth = 65
        UltraGridColumn5.TabStop = False
        UltraGridColumn6.Header.VisiblePosition = 31
        UltraGridColumn7.Header.VisiblePosition = 36
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn8.CellAppearance = Appearance16
        UltraGridColumn8.Header.VisiblePosition = 12
        UltraGridColumn8.TabStop = False
        UltraGridColumn9.Header.VisiblePosition = 33
        UltraGridColumn10.Header.VisiblePosition = 18
        UltraGridColumn11.Header.VisiblePosition = 1
        UltraGridColumn12.Header.VisiblePosition = 21
        UltraGridColumn13.Header.VisiblePosition = 38
        UltraGridColumn14.Header.VisiblePosition = 20
        UltraGridColumn15.Header.VisiblePosition = 25
        UltraGridColumn16.Header.VisiblePosition = 39
        UltraGridColumn17.Header.VisiblePosition = 8
        UltraGridColumn18.Header.VisiblePosition = 14
        UltraGridColumn19.Header.VisiblePosition = 37
        UltraGridColumn20.Header.VisiblePosition = 41
        UltraGridColumn21.Header.VisiblePosition = 23
        UltraGridColumn22.Header.VisiblePosition = 35
        UltraGridColumn23.Header.VisiblePosition = 40
        UltraGridColumn24.Header.VisiblePosition = 28
        UltraGridColumn25.Header.VisiblePosition = 6
        UltraGridColumn26.Header.VisiblePosition = 24
        UltraGridColumn27.Header.VisiblePosition = 34
        UltraGridColumn28.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn28.CellAppearance = Appearance17
        UltraGridColumn28.Header.VisiblePosition = 16
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.TabStop = False
        UltraGridColumn29.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn29.CellAppearance = Appearance18
        UltraGridColumn29.Header.VisiblePosition = 27
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.TabStop = False
        UltraGridColumn30.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn30.CellAppearance = Appearance19
        UltraGridColumn30.Header.VisiblePosition = 30
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.TabStop = False
        UltraGridColumn31.Header.VisiblePosition = 26
        UltraGridColumn32.Header.VisiblePosition = 10
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn33.CellAppearance = Appearance20
        UltraGridColumn33.Header.VisiblePosition = 32
        UltraGridColumn33.TabStop = False
        UltraGridColumn33.Width = 493
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance21.TextHAlignAsString = "Center"
        UltraGridColumn34.CellAppearance = Appearance21
        UltraGridColumn34.DataType = GetType(Integer)
        UltraGridColumn34.Header.Caption = "In" & vbCrLf & "Stock"
        UltraGridColumn34.MaxWidth = 75
        UltraGridColumn34.MinWidth = 75
        UltraGridColumn34.TabStop = False
        UltraGridColumn34.Width = 75
        Appearance22.TextHAlignAsString = "Center"
        UltraGridColumn35.CellAppearance = Appearance22
        UltraGridColumn35.DataType = GetType(Integer)
        UltraGridColumn35.Header.Caption = "Adjust" & vbCrLf & "Qty"
        UltraGridColumn35.MaxWidth = 75
        UltraGridColumn35.MinWidth = 75
        UltraGridColumn35.Width = 75
        Appearance23.TextHAlignAsString = "Center"
        UltraGridColumn36.CellAppearance = Appearance23
        UltraGridColumn36.DataType = GetType(Integer)
        UltraGridColumn36.Header.Caption = "New" & vbCrLf & "OnHand"
        UltraGridColumn36.MaxWidth = 75
        UltraGridColumn36.MinWidth = 75
        UltraGridColumn36.Width = 75
        Appearance24.TextHAlignAsString = "Right"
        UltraGridColumn37.CellAppearance = Appearance24
        UltraGridColumn37.Header.Caption = "Piece" & vbCrLf & "Cost"
        UltraGridColumn37.MaxWidth = 95
        UltraGridColumn37.MinWidth = 95
        Appearance25.TextHAlignAsString = "Right"
        UltraGridColumn38.CellAppearance = Appearance25
        UltraGridColumn38.Header.Caption = "Total" & vbCrLf & "Cost"
        UltraGridColumn38.Hidden = True
        UltraGridColumn38.MaxWidth = 95
        UltraGridColumn38.MinWidth = 95
        Appearance26.BackColor = System.Drawing.Color.Beige
        Appearance26.TextHAlignAsString = "Center"
        UltraGridColumn39.CellAppearance = Appearance26
        UltraGridColumn39.DataType = GetType(Integer)
        UltraGridColumn39.Header.Caption = "Case" & vbCrLf & "Qty"
        UltraGridColumn39.MaxWidth = 75
        UltraGridColumn39.MinWidth = 75
        UltraGridColumn39.Width = 75
        Appearance27.BackColor = System.Drawing.Color.Beige
        Appearance27.TextHAlignAsString = "Center"
        UltraGridColumn40.CellAppearance = Appearance27
        UltraGridColumn40.DataType = GetType(Integer)
        UltraGridColumn40.Header.Caption = "Case Adj" & vbCrLf & "Qty"
        UltraGridColumn40.MaxWidth = 75
        UltraGridColumn40.MinWidth = 75
        UltraGridColumn40.Width = 75
        Appearance28.BackColor = System.Drawing.Color.Beige
        Appearance28.TextHAlignAsString = "Center"
        UltraGridColumn41.CellAppearance = Appearance28
        UltraGridColumn41.DataType = GetType(Integer)
        UltraGridColumn41.Header.Caption = "Piece Adj" & vbCrLf & "Qty"
        UltraGridColumn41.MaxWidth = 75
        UltraGridColumn41.MinWidth = 75
        UltraGridColumn42.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance29.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn42.CellAppearance = Appearance29
        UltraGridColumn42.Header.Caption = "Stock" & vbCrLf & "Loc"
        UltraGridColumn42.MaxWidth = 65
        UltraGridColumn42.MinWidth = 65
        UltraGridColumn42.Width = 65
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Order"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridDetails.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridDetails.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Appearance30.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance30.BorderColor = System.Drawing.Color.Black
        Appearance30.ForeColor = System.Drawing.Color.Black
        Me.gridDetails.DisplayLayout.Override.ActiveRowAppearance = Appearance30
        Me.gridDetails.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridDetails.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridDetails.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Me.gridDetails.DisplayLayout.Override.CardAreaAppearance = Appearance31
        Me.gridDetails.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridDetails.DisplayLayout.Override.CellPadding = 3
        Me.gridDetails.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.FontData.Name = "Arial"
        Appearance32.FontData.SizeInPoints = 9.0!
        Appearance32.ForeColor = System.Drawing.Color.White
        Appearance32.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Tiled
        Appearance32.TextHAlignAsString = "Center"
        Me.gridDetails.DisplayLayout.Override.HeaderAppearance = Appearance32
        Me.gridDetails.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance33.BorderColor = System.Drawing.Color.LightGray
        Appearance33.TextVAlignAsString = "Middle"
        Me.gridDetails.DisplayLayout.Override.RowAppearance = Appearance33
        Me.gridDetails.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance34.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance34.BorderColor = System.Drawing.Color.Black
        Appearance34.ForeColor = System.Drawing.Color.Black
        Me.gridDetails.DisplayLayout.Override.SelectedRowAppearance = Appearance34
        Me.gridDetails.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridDetails.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridDetails.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridDetails.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance35
        Me.gridDetails.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridDetails.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridDetails.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridDetails.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridDetails.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        Me.gridDetails.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridDetails.Location = New System.Drawing.Point(8, 168)
        Me.gridDetails.Name = "gridDetails"
        Me.gridDetails.Size = New System.Drawing.Size(592, 216)
        Me.gridDetails.TabIndex = 2
        Me.gridDetails.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Products
        '
        Me.Products.DBSaveReload = True
        '
        'timLoadGrid
        '
        Me.timLoadGrid.Interval = 10
        '
        'lblShowBulk
        '
        Me.lblShowBulk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance36.TextHAlignAsString = "Right"
        Appearance36.TextVAlignAsString = "Middle"
        Me.lblShowBulk.Appearance = Appearance36
        Me.lblShowBulk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblShowBulk.HotTrackAppearance = Appearance37
        Me.lblShowBulk.Location = New System.Drawing.Point(440, 44)
        Me.lblShowBulk.Name = "lblShowBulk"
        Me.lblShowBulk.Size = New System.Drawing.Size(64, 32)
        Me.lblShowBulk.TabIndex = 297
        Me.lblShowBulk.Text = "Show Bulk Items"
        Me.lblShowBulk.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbInventoryLocations
        '
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInventoryLocations.Appearance = Appearance38
        Me.cmbInventoryLocations.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.SystemColors.Control
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInventoryLocations.ButtonAppearance = Appearance39
        Me.cmbInventoryLocations.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbInventoryLocations.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventoryLocations.Location = New System.Drawing.Point(120, 72)
        Me.cmbInventoryLocations.Name = "cmbInventoryLocations"
        Me.cmbInventoryLocations.Size = New System.Drawing.Size(304, 22)
        Me.cmbInventoryLocations.TabIndex = 322
        Me.cmbInventoryLocations.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblInventoryLocation
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance40.ForeColor = System.Drawing.Color.DimGray
        Me.lblInventoryLocation.Appearance = Appearance40
        Me.lblInventoryLocation.BackColorInternal = System.Drawing.Color.White
        Me.lblInventoryLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventoryLocation.Location = New System.Drawing.Point(40, 72)
        Me.lblInventoryLocation.Name = "lblInventoryLocation"
        Me.lblInventoryLocation.Size = New System.Drawing.Size(78, 21)
        Me.lblInventoryLocation.TabIndex = 321
        Me.lblInventoryLocation.Text = "Inventory:"
        Me.lblInventoryLocation.Visible = False
        '
        'cmbAdjustmentReasonCode
        '
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbAdjustmentReasonCode.Appearance = Appearance41
        Me.cmbAdjustmentReasonCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.SystemColors.Control
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbAdjustmentReasonCode.ButtonAppearance = Appearance42
        Me.cmbAdjustmentReasonCode.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbAdjustmentReasonCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAdjustmentReasonCode.Location = New System.Drawing.Point(120, 96)
        Me.cmbAdjustmentReasonCode.Name = "cmbAdjustmentReasonCode"
        Me.cmbAdjustmentReasonCode.Size = New System.Drawing.Size(304, 22)
        Me.cmbAdjustmentReasonCode.TabIndex = 324
        Me.cmbAdjustmentReasonCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbAdjustmentReasonCode.Visible = False
        '
        'lblAdjustmentReasonCode
        '
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance43.ForeColor = System.Drawing.Color.DimGray
        Me.lblAdjustmentReasonCode.Appearance = Appearance43
        Me.lblAdjustmentReasonCode.BackColorInternal = System.Drawing.Color.White
        Me.lblAdjustmentReasonCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdjustmentReasonCode.Location = New System.Drawing.Point(40, 96)
        Me.lblAdjustmentReasonCode.Name = "lblAdjustmentReasonCode"
        Me.lblAdjustmentReasonCode.Size = New System.Drawing.Size(78, 21)
        Me.lblAdjustmentReasonCode.TabIndex = 323
        Me.lblAdjustmentReasonCode.Text = "Type:"
        Me.lblAdjustmentReasonCode.Visible = False
        '
        'lblImport
        '
        Me.lblImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance44.TextHAlignAsString = "Right"
        Appearance44.TextVAlignAsString = "Middle"
        Me.lblImport.Appearance = Appearance44
        Me.lblImport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblImport.HotTrackAppearance = Appearance45
        Me.lblImport.Location = New System.Drawing.Point(552, 96)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(48, 24)
        Me.lblImport.TabIndex = 325
        Me.lblImport.Text = "Import"
        Me.lblImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtSearch
        '
        Appearance46.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSearch.Appearance = Appearance46
        Me.txtSearch.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSearch.Location = New System.Drawing.Point(64, 136)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(192, 19)
        Me.txtSearch.TabIndex = 327
        Me.txtSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSearch
        '
        Appearance47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSearch.Appearance = Appearance47
        Me.lblSearch.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(8, 136)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(56, 24)
        Me.lblSearch.TabIndex = 326
        Me.lblSearch.Text = "Search:"
        '
        'nmAmount
        '
        Me.nmAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance48.ForeColor = System.Drawing.Color.Black
        Appearance48.TextHAlignAsString = "Right"
        Appearance48.TextVAlignAsString = "Bottom"
        Me.nmAmount.Appearance = Appearance48
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = False
        Me.nmAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount.ForeColor = System.Drawing.Color.Black
        Me.nmAmount.Location = New System.Drawing.Point(512, 488)
        Me.nmAmount.MaxValue = 1000000.0R
        Me.nmAmount.MinValue = -1000000.0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(72, 20)
        Me.nmAmount.TabIndex = 296
        Me.nmAmount.Text = "$0.00"
        Me.nmAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount.Value = CType(0, Long)
        Me.nmAmount.Visible = False
        '
        'nmReference
        '
        Me.nmReference.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance49.ForeColor = System.Drawing.Color.Black
        Appearance49.TextHAlignAsString = "Right"
        Me.nmReference.Appearance = Appearance49
        Me.nmReference.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmReference.CurrencyDisplay = False
        Me.nmReference.DisplayZero = False
        Me.nmReference.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmReference.ForeColor = System.Drawing.Color.Black
        Me.nmReference.Location = New System.Drawing.Point(520, 48)
        Me.nmReference.MaxValue = 9999999.0R
        Me.nmReference.MinValue = 0.0R
        Me.nmReference.Name = "nmReference"
        Me.nmReference.Size = New System.Drawing.Size(80, 22)
        Me.nmReference.TabIndex = 1
        Me.nmReference.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmReference.Value = CType(0, Long)
        '
        'ucINVAdjustmentEdit
        '
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.lblImport)
        Me.Controls.Add(Me.cmbAdjustmentReasonCode)
        Me.Controls.Add(Me.lblAdjustmentReasonCode)
        Me.Controls.Add(Me.cmbInventoryLocations)
        Me.Controls.Add(Me.lblInventoryLocation)
        Me.Controls.Add(Me.lblShowBulk)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.gridDetails)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.cmbReason)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.nmReference)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "ucINVAdjustmentEdit"
        Me.Size = New System.Drawing.Size(608, 527)
        CType(Me.cmbReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInventoryLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAdjustmentReasonCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmReference, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblID As Infragistics.Win.Misc.UltraLabel

    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents gridDetails As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Products As libLockdown.ProductList
    Friend WithEvents nmReference As ucIntegerEdit
    Friend WithEvents nmAmount As ucIntegerEdit

    Friend WithEvents cmbReason As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents timLoadGrid As System.Windows.Forms.Timer
    Friend WithEvents lblShowBulk As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbInventoryLocations As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblInventoryLocation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbAdjustmentReasonCode As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblAdjustmentReasonCode As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblImport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSearch As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblSearch As Infragistics.Win.Misc.UltraLabel
End Class
