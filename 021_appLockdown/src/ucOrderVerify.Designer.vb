<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOrderVerify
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("InventoryDetailList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayVendorPrice")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentTaxAmount")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitRcvTotalAmount")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyShipped", -1, Nothing, 60660938, 6, 0)
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitPrice")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalePiecesPerUnit")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRatePercent")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductOrderCode")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentQtyRequested")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseGroupName")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRate")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentPrice")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentTotalAmount")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitsOrdered")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitsReceived")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineMessage")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReceived")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyOrdered", -1, Nothing, 60660938, 2, 0)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerEntityID")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseNameSpanish")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayResidentPrice")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RequestQty")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID", -1, Nothing, 60660938, 5, 0)
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryDetailID")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerSiteID")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseGroupCode")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SKU")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseName")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorPrice")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentSubTotalAmount")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitOrderTotalAmount")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseUnit")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayPurchaseUnit")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyReceived")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorProductID")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateOrdered")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorPriority", 1)
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Code", 2)
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyAvailable", 3)
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyReorder", 4)
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyOnOrder", 5)
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyPurchase", 6)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchasePieces", 7)
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewOnHand", 8)
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Short Description", 9, Nothing, 60660938, 4, 0)
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Order Code", 10, Nothing, 60660938, 3, 0)
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Stock Location", 11, Nothing, 60660938, 0, 0)
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Is Verified", 12, Nothing, 60660938, 1, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 60660938)
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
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
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.gridOrder = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblVerified = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReceiptNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUPC = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.timMessage = New System.Windows.Forms.Timer(Me.components)
        Me.lblPopup = New Infragistics.Win.Misc.UltraLabel()
        Me.timPopup = New System.Windows.Forms.Timer(Me.components)
        Me.cmdDone = New Infragistics.Win.Misc.UltraButton()
        Me.txtCustomerEntityID = New System.Windows.Forms.TextBox()
        Me.txtUPC = New System.Windows.Forms.TextBox()
        Me.lblStartOver = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCustomerEntity = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.pnlScanSuperVisorID = New System.Windows.Forms.Panel()
        Me.lblCancelStartOver = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtUserIDCode = New System.Windows.Forms.TextBox()
        Me.lblPnlBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.InventoryDetails = New libLockdown.InventoryDetailList()
        CType(Me.gridOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlScanSuperVisorID.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance1
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(900, 600)
        Me.lblBackground.TabIndex = 275
        '
        'lblTitle
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Left"
        Me.lblTitle.Appearance = Appearance2
        Me.lblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(176, 24)
        Me.lblTitle.TabIndex = 276
        Me.lblTitle.Text = "Order Verification"
        '
        'gridOrder
        '
        Me.gridOrder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridOrder.Cursor = System.Windows.Forms.Cursors.Default
        Appearance3.BackColor = System.Drawing.Color.White
        Me.gridOrder.DisplayLayout.Appearance = Appearance3
        Me.gridOrder.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeaderLines = 2
        Appearance4.TextHAlignAsString = "Center"
        UltraGridColumn1.CellAppearance = Appearance4
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 32
        UltraGridColumn3.Header.VisiblePosition = 4
        UltraGridColumn4.Header.VisiblePosition = 8
        UltraGridColumn5.Header.VisiblePosition = 6
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn6.CellAppearance = Appearance5
        UltraGridColumn6.Header.VisiblePosition = 33
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.TabStop = False
        Appearance6.TextHAlignAsString = "Center"
        UltraGridColumn7.CellAppearance = Appearance6
        UltraGridColumn7.Header.Caption = "Scanned"
        UltraGridColumn7.MaxWidth = 80
        UltraGridColumn7.MinWidth = 80
        UltraGridColumn8.Header.VisiblePosition = 14
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.TextHAlignAsString = "Center"
        UltraGridColumn9.CellAppearance = Appearance7
        UltraGridColumn9.Header.Caption = "Pieces" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Per Unit"
        UltraGridColumn9.Header.VisiblePosition = 13
        UltraGridColumn9.MaxWidth = 55
        UltraGridColumn9.MinWidth = 55
        UltraGridColumn9.TabStop = False
        UltraGridColumn9.Width = 55
        UltraGridColumn10.Header.VisiblePosition = 15
        UltraGridColumn11.Header.VisiblePosition = 16
        UltraGridColumn12.Header.VisiblePosition = 17
        UltraGridColumn13.Header.VisiblePosition = 18
        UltraGridColumn14.Header.VisiblePosition = 20
        UltraGridColumn15.Header.VisiblePosition = 21
        UltraGridColumn16.Header.VisiblePosition = 22
        UltraGridColumn17.Header.VisiblePosition = 24
        UltraGridColumn18.Header.VisiblePosition = 27
        UltraGridColumn19.Header.VisiblePosition = 29
        UltraGridColumn20.Header.VisiblePosition = 30
        UltraGridColumn21.Header.Caption = "Ordered"
        UltraGridColumn21.Width = 185
        UltraGridColumn22.Header.VisiblePosition = 34
        UltraGridColumn23.Header.VisiblePosition = 35
        UltraGridColumn24.Header.VisiblePosition = 36
        UltraGridColumn25.Header.VisiblePosition = 25
        UltraGridColumn26.Header.VisiblePosition = 39
        UltraGridColumn27.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn27.CellAppearance = Appearance8
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.TabStop = False
        UltraGridColumn27.Width = 18
        UltraGridColumn28.Header.VisiblePosition = 41
        UltraGridColumn29.Header.VisiblePosition = 42
        UltraGridColumn30.Header.VisiblePosition = 44
        UltraGridColumn31.Header.VisiblePosition = 46
        UltraGridColumn32.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn32.CellAppearance = Appearance9
        UltraGridColumn32.Header.VisiblePosition = 38
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.TabStop = False
        UltraGridColumn33.Header.VisiblePosition = 19
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.TextHAlignAsString = "Left"
        UltraGridColumn34.CellAppearance = Appearance10
        UltraGridColumn34.Header.Caption = "Vendor's Description"
        UltraGridColumn34.Header.VisiblePosition = 31
        UltraGridColumn34.TabStop = False
        UltraGridColumn34.Width = 239
        UltraGridColumn35.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn35.CellAppearance = Appearance11
        UltraGridColumn35.Header.VisiblePosition = 26
        UltraGridColumn35.TabStop = False
        UltraGridColumn36.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn36.CellAppearance = Appearance12
        UltraGridColumn36.Header.VisiblePosition = 28
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.TabStop = False
        UltraGridColumn37.Header.VisiblePosition = 48
        UltraGridColumn38.Header.VisiblePosition = 50
        UltraGridColumn39.Header.VisiblePosition = 23
        UltraGridColumn39.TabStop = False
        UltraGridColumn40.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.TextHAlignAsString = "Center"
        UltraGridColumn40.CellAppearance = Appearance13
        UltraGridColumn40.Header.Caption = "Buy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Unit"
        UltraGridColumn40.Header.VisiblePosition = 37
        UltraGridColumn40.MaxWidth = 60
        UltraGridColumn40.MinWidth = 60
        UltraGridColumn40.TabStop = False
        UltraGridColumn40.Width = 60
        UltraGridColumn41.Header.VisiblePosition = 12
        UltraGridColumn41.Width = 157
        UltraGridColumn42.Header.VisiblePosition = 2
        UltraGridColumn43.Header.VisiblePosition = 52
        UltraGridColumn44.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn44.CellAppearance = Appearance14
        UltraGridColumn44.Header.VisiblePosition = 40
        UltraGridColumn44.TabStop = False
        UltraGridColumn44.Width = 493
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.TextHAlignAsString = "Center"
        UltraGridColumn45.CellAppearance = Appearance15
        UltraGridColumn45.Header.Caption = ""
        UltraGridColumn45.Header.VisiblePosition = 43
        UltraGridColumn45.MaxWidth = 16
        UltraGridColumn45.MinWidth = 16
        UltraGridColumn45.TabStop = False
        UltraGridColumn45.Width = 16
        UltraGridColumn46.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.TextHAlignAsString = "Center"
        UltraGridColumn46.CellAppearance = Appearance16
        UltraGridColumn46.DataType = GetType(Integer)
        UltraGridColumn46.Header.VisiblePosition = 45
        UltraGridColumn46.MaxWidth = 50
        UltraGridColumn46.MinWidth = 50
        UltraGridColumn46.TabStop = False
        UltraGridColumn46.Width = 50
        UltraGridColumn47.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.TextHAlignAsString = "Center"
        UltraGridColumn47.CellAppearance = Appearance17
        UltraGridColumn47.DataType = GetType(Integer)
        UltraGridColumn47.Header.Caption = "In" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stock"
        UltraGridColumn47.Header.VisiblePosition = 47
        UltraGridColumn47.MaxWidth = 55
        UltraGridColumn47.MinWidth = 55
        UltraGridColumn47.TabStop = False
        UltraGridColumn47.Width = 55
        UltraGridColumn48.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance18.TextHAlignAsString = "Center"
        UltraGridColumn48.CellAppearance = Appearance18
        UltraGridColumn48.DataType = GetType(Integer)
        UltraGridColumn48.Header.Caption = "Reorder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Point"
        UltraGridColumn48.Header.VisiblePosition = 49
        UltraGridColumn48.MaxWidth = 55
        UltraGridColumn48.MinWidth = 55
        UltraGridColumn48.TabStop = False
        UltraGridColumn48.Width = 55
        UltraGridColumn49.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance19.TextHAlignAsString = "Center"
        UltraGridColumn49.CellAppearance = Appearance19
        UltraGridColumn49.DataType = GetType(Short)
        UltraGridColumn49.Header.Caption = "On" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Order"
        UltraGridColumn49.Header.VisiblePosition = 51
        UltraGridColumn49.MaxWidth = 55
        UltraGridColumn49.MinWidth = 55
        UltraGridColumn49.TabStop = False
        UltraGridColumn49.Width = 55
        Appearance20.TextHAlignAsString = "Center"
        UltraGridColumn50.CellAppearance = Appearance20
        UltraGridColumn50.DataType = GetType(Integer)
        UltraGridColumn50.Header.Caption = "Buy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Qty"
        UltraGridColumn50.Header.VisiblePosition = 53
        UltraGridColumn50.MaxWidth = 55
        UltraGridColumn50.MinWidth = 55
        UltraGridColumn50.ShowInkButton = Infragistics.Win.ShowInkButton.Never
        UltraGridColumn50.Width = 55
        UltraGridColumn51.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance21.TextHAlignAsString = "Center"
        UltraGridColumn51.CellAppearance = Appearance21
        UltraGridColumn51.DataType = GetType(Integer)
        UltraGridColumn51.Header.Caption = "Buy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pieces"
        UltraGridColumn51.Header.VisiblePosition = 54
        UltraGridColumn51.MaxWidth = 55
        UltraGridColumn51.MinWidth = 55
        UltraGridColumn51.TabStop = False
        UltraGridColumn51.Width = 55
        UltraGridColumn52.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance22.TextHAlignAsString = "Center"
        UltraGridColumn52.CellAppearance = Appearance22
        UltraGridColumn52.DataType = GetType(Integer)
        UltraGridColumn52.Header.Caption = "New" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OnHand"
        UltraGridColumn52.Header.VisiblePosition = 55
        UltraGridColumn52.MaxWidth = 55
        UltraGridColumn52.MinWidth = 55
        UltraGridColumn52.TabStop = False
        UltraGridColumn52.Width = 55
        UltraGridColumn53.Width = 513
        UltraGridColumn54.DataType = GetType(Integer)
        UltraGridColumn54.Width = 83
        UltraGridColumn55.Hidden = True
        UltraGridColumn55.Width = 97
        UltraGridColumn56.DataType = GetType(Boolean)
        UltraGridColumn56.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Order"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridOrder.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridOrder.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridOrder.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridOrder.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridOrder.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance23.BackColor = System.Drawing.Color.Transparent
        Me.gridOrder.DisplayLayout.Override.CardAreaAppearance = Appearance23
        Me.gridOrder.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridOrder.DisplayLayout.Override.CellPadding = 3
        Me.gridOrder.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 9.0!
        Appearance24.ForeColor = System.Drawing.Color.White
        Appearance24.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance24.TextHAlignAsString = "Center"
        Me.gridOrder.DisplayLayout.Override.HeaderAppearance = Appearance24
        Me.gridOrder.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance25.BorderColor = System.Drawing.Color.LightGray
        Appearance25.TextVAlignAsString = "Middle"
        Me.gridOrder.DisplayLayout.Override.RowAppearance = Appearance25
        Me.gridOrder.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance26.BorderColor = System.Drawing.Color.Black
        Appearance26.ForeColor = System.Drawing.Color.Black
        Me.gridOrder.DisplayLayout.Override.SelectedRowAppearance = Appearance26
        Me.gridOrder.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridOrder.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridOrder.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridOrder.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance27
        Me.gridOrder.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridOrder.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridOrder.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridOrder.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridOrder.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        Me.gridOrder.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridOrder.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.gridOrder.Location = New System.Drawing.Point(16, 112)
        Me.gridOrder.Name = "gridOrder"
        Me.gridOrder.Size = New System.Drawing.Size(880, 464)
        Me.gridOrder.TabIndex = 277
        Me.gridOrder.TabStop = False
        Me.gridOrder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblVerified
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.ForeColor = System.Drawing.Color.Crimson
        Appearance28.TextHAlignAsString = "Left"
        Me.lblVerified.Appearance = Appearance28
        Me.lblVerified.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVerified.Font = New System.Drawing.Font("Arial", 26.0!, System.Drawing.FontStyle.Bold)
        Me.lblVerified.Location = New System.Drawing.Point(264, 8)
        Me.lblVerified.Name = "lblVerified"
        Me.lblVerified.Size = New System.Drawing.Size(272, 32)
        Me.lblVerified.TabIndex = 280
        Me.lblVerified.Text = "INCOMPLETE"
        '
        'lblReceiptNumber
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.DimGray
        Me.lblReceiptNumber.Appearance = Appearance29
        Me.lblReceiptNumber.BackColorInternal = System.Drawing.Color.White
        Me.lblReceiptNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptNumber.Location = New System.Drawing.Point(16, 80)
        Me.lblReceiptNumber.Name = "lblReceiptNumber"
        Me.lblReceiptNumber.Size = New System.Drawing.Size(112, 21)
        Me.lblReceiptNumber.TabIndex = 281
        Me.lblReceiptNumber.Text = "Receipt Number:"
        '
        'lblUPC
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.DimGray
        Me.lblUPC.Appearance = Appearance30
        Me.lblUPC.BackColorInternal = System.Drawing.Color.White
        Me.lblUPC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUPC.Location = New System.Drawing.Point(240, 80)
        Me.lblUPC.Name = "lblUPC"
        Me.lblUPC.Size = New System.Drawing.Size(40, 21)
        Me.lblUPC.TabIndex = 282
        Me.lblUPC.Text = "UPC:"
        '
        'lblMessage
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.ForeColor = System.Drawing.Color.Crimson
        Appearance31.TextHAlignAsString = "Center"
        Me.lblMessage.Appearance = Appearance31
        Me.lblMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.Location = New System.Drawing.Point(24, 48)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(752, 24)
        Me.lblMessage.TabIndex = 283
        Me.lblMessage.Text = "Message"
        Me.lblMessage.Visible = False
        '
        'timMessage
        '
        Me.timMessage.Interval = 500
        '
        'lblPopup
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BorderColor = System.Drawing.Color.Black
        Appearance32.BorderColor3DBase = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance32.TextHAlignAsString = "Center"
        Appearance32.TextVAlignAsString = "Middle"
        Me.lblPopup.Appearance = Appearance32
        Me.lblPopup.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.lblPopup.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.lblPopup.Location = New System.Drawing.Point(654, 8)
        Me.lblPopup.Name = "lblPopup"
        Me.lblPopup.Size = New System.Drawing.Size(240, 96)
        Me.lblPopup.TabIndex = 284
        Me.lblPopup.Text = "UltraLabel1"
        Me.lblPopup.Visible = False
        '
        'timPopup
        '
        Me.timPopup.Interval = 500
        '
        'cmdDone
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance33.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance33.Image = My.Resources.check24
        Appearance33.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdDone.Appearance = Appearance33
        Me.cmdDone.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdDone.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDone.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDone.Location = New System.Drawing.Point(448, 64)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(96, 40)
        Me.cmdDone.TabIndex = 2
        Me.cmdDone.Text = "Done"
        Me.cmdDone.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCustomerEntityID
        '
        Me.txtCustomerEntityID.AcceptsReturn = True
        Me.txtCustomerEntityID.AcceptsTab = True
        Me.txtCustomerEntityID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtCustomerEntityID.Location = New System.Drawing.Point(128, 80)
        Me.txtCustomerEntityID.Name = "txtCustomerEntityID"
        Me.txtCustomerEntityID.Size = New System.Drawing.Size(100, 22)
        Me.txtCustomerEntityID.TabIndex = 285
        '
        'txtUPC
        '
        Me.txtUPC.AcceptsReturn = True
        Me.txtUPC.AcceptsTab = True
        Me.txtUPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtUPC.Location = New System.Drawing.Point(280, 80)
        Me.txtUPC.Name = "txtUPC"
        Me.txtUPC.Size = New System.Drawing.Size(128, 22)
        Me.txtUPC.TabIndex = 286
        '
        'lblStartOver
        '
        Me.lblStartOver.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance34.TextHAlignAsString = "Right"
        Appearance34.TextVAlignAsString = "Middle"
        Me.lblStartOver.Appearance = Appearance34
        Me.lblStartOver.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblStartOver.HotTrackAppearance = Appearance35
        Me.lblStartOver.Location = New System.Drawing.Point(772, 576)
        Me.lblStartOver.Name = "lblStartOver"
        Me.lblStartOver.Size = New System.Drawing.Size(112, 24)
        Me.lblStartOver.TabIndex = 287
        Me.lblStartOver.Text = "Start Over"
        Me.lblStartOver.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblCustomerEntity
        '
        Me.lblCustomerEntity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance36.TextHAlignAsString = "Left"
        Me.lblCustomerEntity.Appearance = Appearance36
        Me.lblCustomerEntity.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCustomerEntity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerEntity.Location = New System.Drawing.Point(16, 576)
        Me.lblCustomerEntity.Name = "lblCustomerEntity"
        Me.lblCustomerEntity.Size = New System.Drawing.Size(720, 16)
        Me.lblCustomerEntity.TabIndex = 288
        Me.lblCustomerEntity.Text = "Doe, John BLDG A POD B"
        '
        'cmdPrint
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance37.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance37.Image = My.Resources.printer24
        Appearance37.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance37
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(552, 64)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 289
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlScanSuperVisorID
        '
        Me.pnlScanSuperVisorID.Controls.Add(Me.lblCancelStartOver)
        Me.pnlScanSuperVisorID.Controls.Add(Me.UltraLabel1)
        Me.pnlScanSuperVisorID.Controls.Add(Me.txtUserIDCode)
        Me.pnlScanSuperVisorID.Controls.Add(Me.lblPnlBackground)
        Me.pnlScanSuperVisorID.Location = New System.Drawing.Point(16, 8)
        Me.pnlScanSuperVisorID.Name = "pnlScanSuperVisorID"
        Me.pnlScanSuperVisorID.Size = New System.Drawing.Size(888, 96)
        Me.pnlScanSuperVisorID.TabIndex = 290
        Me.pnlScanSuperVisorID.Visible = False
        '
        'lblCancelStartOver
        '
        Me.lblCancelStartOver.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance38.TextHAlignAsString = "Right"
        Appearance38.TextVAlignAsString = "Middle"
        Me.lblCancelStartOver.Appearance = Appearance38
        Me.lblCancelStartOver.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCancelStartOver.HotTrackAppearance = Appearance39
        Me.lblCancelStartOver.Location = New System.Drawing.Point(768, 56)
        Me.lblCancelStartOver.Name = "lblCancelStartOver"
        Me.lblCancelStartOver.Size = New System.Drawing.Size(72, 24)
        Me.lblCancelStartOver.TabIndex = 288
        Me.lblCancelStartOver.Text = "Cancel"
        Me.lblCancelStartOver.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel1
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance40
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 16.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel1.Location = New System.Drawing.Point(184, 24)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(448, 32)
        Me.UltraLabel1.TabIndex = 282
        Me.UltraLabel1.Text = "Please have a supervisor scan their ID."
        '
        'txtUserIDCode
        '
        Me.txtUserIDCode.Location = New System.Drawing.Point(288, 64)
        Me.txtUserIDCode.Name = "txtUserIDCode"
        Me.txtUserIDCode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUserIDCode.Size = New System.Drawing.Size(200, 20)
        Me.txtUserIDCode.TabIndex = 277
        '
        'lblPnlBackground
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblPnlBackground.Appearance = Appearance41
        Me.lblPnlBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblPnlBackground.Name = "lblPnlBackground"
        Me.lblPnlBackground.Size = New System.Drawing.Size(888, 96)
        Me.lblPnlBackground.TabIndex = 276
        '
        'InventoryDetails
        '
        Me.InventoryDetails.DBSaveReload = True
        '
        'ucOrderVerify
        '
        Me.Controls.Add(Me.lblPopup)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.txtUPC)
        Me.Controls.Add(Me.lblVerified)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.lblUPC)
        Me.Controls.Add(Me.lblCustomerEntity)
        Me.Controls.Add(Me.lblStartOver)
        Me.Controls.Add(Me.txtCustomerEntityID)
        Me.Controls.Add(Me.lblReceiptNumber)
        Me.Controls.Add(Me.gridOrder)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblBackground)
        Me.Controls.Add(Me.pnlScanSuperVisorID)
        Me.Name = "ucOrderVerify"
        Me.Size = New System.Drawing.Size(900, 600)
        CType(Me.gridOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlScanSuperVisorID.ResumeLayout(False)
        Me.pnlScanSuperVisorID.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridOrder As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents InventoryDetails As libLockdown.InventoryDetailList
    Friend WithEvents lblVerified As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReceiptNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUPC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMessage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents timMessage As System.Windows.Forms.Timer
    Friend WithEvents lblPopup As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents timPopup As System.Windows.Forms.Timer
    Friend WithEvents cmdDone As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtCustomerEntityID As System.Windows.Forms.TextBox
    Friend WithEvents txtUPC As System.Windows.Forms.TextBox
    Friend WithEvents lblStartOver As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCustomerEntity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlScanSuperVisorID As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPnlBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCancelStartOver As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtUserIDCode As System.Windows.Forms.TextBox
End Class
