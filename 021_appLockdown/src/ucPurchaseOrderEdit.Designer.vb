<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucPurchaseOrderEdit
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents VendorProducts As libLockdown.VendorProductList
    Friend WithEvents gridPO As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents nmPONumber As ucIntegerEdit
    Friend WithEvents cmbVendors As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents picStar As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents timLoadProducts As System.Windows.Forms.Timer
    Friend WithEvents cmdAutoFill As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmInvoiceID As ucIntegerEdit
    Friend WithEvents lblTotalCost As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInventoryLocation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbInventoryLocations As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblImportPO As Infragistics.Win.Misc.UltraLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance11 = New Infragistics.Win.Appearance()
        Dim Appearance12 = New Infragistics.Win.Appearance()
        Dim Appearance13 = New Infragistics.Win.Appearance()
        Dim Appearance2 = New Infragistics.Win.Appearance()
        Dim Appearance3 = New Infragistics.Win.Appearance()
        Dim Appearance4 = New Infragistics.Win.Appearance()
        Dim Appearance5 = New Infragistics.Win.Appearance()
        Dim Appearance6 = New Infragistics.Win.Appearance()
        Dim Appearance25 = New Infragistics.Win.Appearance()
        Dim Appearance26 = New Infragistics.Win.Appearance()
        Dim Appearance28 = New Infragistics.Win.Appearance()
        Dim Appearance27 = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 = New Infragistics.Win.UltraWinGrid.UltraGridBand("VendorProductList", -1)
        Dim UltraGridColumn1 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorProductID")
        Dim UltraGridColumn2 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim Appearance14 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID")
        Dim UltraGridColumn4 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseName", -1, Nothing, 20311688, 2, 0)
        Dim Appearance15 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SKU")
        Dim UltraGridColumn6 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseUnit")
        Dim UltraGridColumn7 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayPurchaseUnit", -1, Nothing, 20311688, 6, 0)
        Dim Appearance16 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalePiecesPerUnit", -1, Nothing, 20311688, 7, 0)
        Dim Appearance17 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorPrice")
        Dim Appearance18 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsOutofStock")
        Dim UltraGridColumn11 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn12 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OverrideImportQty")
        Dim UltraGridColumn13 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim Appearance19 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn14 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim Appearance20 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn15 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim Appearance21 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn16 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn17 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn18 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0)
        Dim Appearance22 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn19 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorPriority", 1, Nothing, 20311688, 0, 0)
        Dim Appearance23 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn20 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Code", 2, Nothing, 20311688, 1, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance24 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn21 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyAvailable", 3, Nothing, 20311688, 3, 0)
        Dim Appearance30 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn22 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyReorder", 4, Nothing, 20311688, 5, 0)
        Dim Appearance31 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn23 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyOnOrder", 5, Nothing, 20311688, 4, 0)
        Dim Appearance32 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn24 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyPurchase", 6, Nothing, 20311688, 8, 0)
        Dim Appearance33 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn25 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchasePieces", 7, Nothing, 20311688, 9, 0)
        Dim Appearance34 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn26 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewOnHand", 8, Nothing, 20311688, 10, 0)
        Dim Appearance35 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn27 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SubTotal", 9, Nothing, 20311688, 11, 0)
        Dim Appearance36 = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 20311688)
        Dim Appearance39 = New Infragistics.Win.Appearance()
        Dim Appearance37 = New Infragistics.Win.Appearance()
        Dim Appearance40 = New Infragistics.Win.Appearance()
        Dim Appearance41 = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance43 = New Infragistics.Win.Appearance()
        Dim Appearance38 = New Infragistics.Win.Appearance()
        Dim Appearance42 = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucPurchaseOrderEdit))
        Dim Appearance44 = New Infragistics.Win.Appearance()
        Dim Appearance45 = New Infragistics.Win.Appearance()
        Dim Appearance46 = New Infragistics.Win.Appearance()
        Dim Appearance47 = New Infragistics.Win.Appearance()
        Dim Appearance48 = New Infragistics.Win.Appearance()
        Dim Appearance49 = New Infragistics.Win.Appearance()
        Dim Appearance8 = New Infragistics.Win.Appearance()
        Dim Appearance9 = New Infragistics.Win.Appearance()
        Dim Appearance7 = New Infragistics.Win.Appearance()
        Dim Appearance10 = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPONumber = New appLockdown.ucIntegerEdit()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridPO = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.VendorProducts = New libLockdown.VendorProductList()
        Me.cmbVendors = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.picStar = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.timLoadProducts = New System.Windows.Forms.Timer(Me.components)
        Me.cmdAutoFill = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmInvoiceID = New appLockdown.ucIntegerEdit()
        Me.lblTotalCost = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblInventoryLocation = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInventoryLocations = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblImportPO = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.nmPONumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmInvoiceID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInventoryLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance11
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(40, 488)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel1.TabIndex = 276
        Me.UltraLabel1.Text = "Notes:"
        '
        'nmPONumber
        '
        Me.nmPONumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.Black
        Appearance12.TextHAlignAsString = "Right"
        Me.nmPONumber.Appearance = Appearance12
        Me.nmPONumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPONumber.CurrencyDisplay = False
        Me.nmPONumber.DisplayZero = False
        Me.nmPONumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPONumber.ForeColor = System.Drawing.Color.Black
        Me.nmPONumber.Location = New System.Drawing.Point(712, 48)
        Me.nmPONumber.MaxValue = 9999999.0R
        Me.nmPONumber.MinValue = 0.0R
        Me.nmPONumber.Name = "nmPONumber"
        Me.nmPONumber.Size = New System.Drawing.Size(80, 22)
        Me.nmPONumber.TabIndex = 1
        Me.nmPONumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPONumber.Value = CLng(0)
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance13.Image = My.Resources.Resources.help2_24
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance13
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(417, 552)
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
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(547, 552)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 6
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(157, 552)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance4.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance4
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(40, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(593, 24)
        Me.UltraLabel5.TabIndex = 271
        Me.UltraLabel5.Text = "Purchase Order"
        '
        'lblID
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.lblID.Appearance = Appearance5
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(72, 48)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(112, 21)
        Me.lblID.TabIndex = 270
        Me.lblID.Text = "Vendor Name:"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance6
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(152, 464)
        Me.txtComment.MaxLength = 1000
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Nullable = False
        Me.txtComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(432, 72)
        Me.txtComment.TabIndex = 3
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance25
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel2.TabIndex = 274
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance26.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance26
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded2
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(16, 600)
        Me.UltraLabel4.TabIndex = 277
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance28
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(616, 48)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel3.TabIndex = 278
        Me.UltraLabel3.Text = "PO Number:"
        '
        'gridPO
        '
        Me.gridPO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPO.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridPO.DataSource = Me.VendorProducts
        Appearance27.BackColor = System.Drawing.Color.White
        Me.gridPO.DisplayLayout.Appearance = Appearance27
        Me.gridPO.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn2.CellAppearance = Appearance14
        UltraGridColumn2.Header.VisiblePosition = 24
        UltraGridColumn2.TabStop = False
        UltraGridColumn3.Header.VisiblePosition = 21
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.TextHAlignAsString = "Left"
        UltraGridColumn4.CellAppearance = Appearance15
        UltraGridColumn4.Header.Caption = "Vendor's Description"
        UltraGridColumn4.TabStop = False
        UltraGridColumn4.Width = 183
        UltraGridColumn5.Header.VisiblePosition = 11
        UltraGridColumn6.Header.VisiblePosition = 13
        UltraGridColumn6.TabStop = False
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextVAlignAsString = "Middle"
        UltraGridColumn7.CellAppearance = Appearance16
        UltraGridColumn7.Header.Caption = "Buy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Unit"
        UltraGridColumn7.MaxWidth = 60
        UltraGridColumn7.MinWidth = 60
        UltraGridColumn7.TabStop = False
        UltraGridColumn7.Width = 60
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.TextHAlignAsString = "Center"
        UltraGridColumn8.CellAppearance = Appearance17
        UltraGridColumn8.Header.Caption = "Pieces" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Per Unit"
        UltraGridColumn8.MaxWidth = 55
        UltraGridColumn8.MinWidth = 55
        UltraGridColumn8.TabStop = False
        UltraGridColumn8.Width = 55
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn9.CellAppearance = Appearance18
        UltraGridColumn9.Header.VisiblePosition = 15
        UltraGridColumn9.TabStop = False
        UltraGridColumn10.Header.VisiblePosition = 20
        UltraGridColumn11.Header.VisiblePosition = 5
        UltraGridColumn12.Header.VisiblePosition = 10
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn13.CellAppearance = Appearance19
        UltraGridColumn13.Header.VisiblePosition = 17
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.TabStop = False
        UltraGridColumn14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn14.CellAppearance = Appearance20
        UltraGridColumn14.Header.VisiblePosition = 23
        UltraGridColumn14.Hidden = True
        UltraGridColumn14.TabStop = False
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn15.CellAppearance = Appearance21
        UltraGridColumn15.Header.VisiblePosition = 25
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.TabStop = False
        UltraGridColumn16.Header.VisiblePosition = 22
        UltraGridColumn17.Header.VisiblePosition = 4
        UltraGridColumn18.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn18.CellAppearance = Appearance22
        UltraGridColumn18.Header.VisiblePosition = 26
        UltraGridColumn18.TabStop = False
        UltraGridColumn18.Width = 493
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance23.TextHAlignAsString = "Center"
        UltraGridColumn19.CellAppearance = Appearance23
        UltraGridColumn19.Header.Caption = ""
        UltraGridColumn19.MaxWidth = 16
        UltraGridColumn19.MinWidth = 16
        UltraGridColumn19.TabStop = False
        UltraGridColumn19.Width = 16
        UltraGridColumn20.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance24.TextHAlignAsString = "Center"
        UltraGridColumn20.CellAppearance = Appearance24
        UltraGridColumn20.DataType = GetType(Integer)
        UltraGridColumn20.MaxWidth = 50
        UltraGridColumn20.MinWidth = 50
        UltraGridColumn20.TabStop = False
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance30.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance30.TextHAlignAsString = "Center"
        UltraGridColumn21.CellAppearance = Appearance30
        UltraGridColumn21.DataType = GetType(Integer)
        UltraGridColumn21.Header.Caption = "In" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stock"
        UltraGridColumn21.MaxWidth = 55
        UltraGridColumn21.MinWidth = 55
        UltraGridColumn21.TabStop = False
        UltraGridColumn21.Width = 55
        UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance31.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance31.TextHAlignAsString = "Center"
        UltraGridColumn22.CellAppearance = Appearance31
        UltraGridColumn22.DataType = GetType(Integer)
        UltraGridColumn22.Header.Caption = "Reorder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Point"
        UltraGridColumn22.MaxWidth = 55
        UltraGridColumn22.MinWidth = 55
        UltraGridColumn22.TabStop = False
        UltraGridColumn22.Width = 55
        UltraGridColumn23.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance32.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance32.TextHAlignAsString = "Center"
        UltraGridColumn23.CellAppearance = Appearance32
        UltraGridColumn23.DataType = GetType(Integer)
        UltraGridColumn23.Header.Caption = "On" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Order"
        UltraGridColumn23.MaxWidth = 55
        UltraGridColumn23.MinWidth = 55
        UltraGridColumn23.TabStop = False
        UltraGridColumn23.Width = 55
        Appearance33.TextHAlignAsString = "Center"
        UltraGridColumn24.CellAppearance = Appearance33
        UltraGridColumn24.DataType = GetType(Integer)
        UltraGridColumn24.Header.Caption = "Buy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Qty"
        UltraGridColumn24.MaxWidth = 55
        UltraGridColumn24.MinWidth = 55
        UltraGridColumn24.ShowInkButton = Infragistics.Win.ShowInkButton.Never
        UltraGridColumn24.Width = 55
        UltraGridColumn25.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance34.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance34.TextHAlignAsString = "Center"
        UltraGridColumn25.CellAppearance = Appearance34
        UltraGridColumn25.DataType = GetType(Integer)
        UltraGridColumn25.Header.Caption = "Buy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pieces"
        UltraGridColumn25.MaxWidth = 55
        UltraGridColumn25.MinWidth = 55
        UltraGridColumn25.TabStop = False
        UltraGridColumn25.Width = 55
        UltraGridColumn26.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance35.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance35.TextHAlignAsString = "Center"
        UltraGridColumn26.CellAppearance = Appearance35
        UltraGridColumn26.DataType = GetType(Integer)
        UltraGridColumn26.Header.Caption = "New" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OnHand"
        UltraGridColumn26.MaxWidth = 55
        UltraGridColumn26.MinWidth = 55
        UltraGridColumn26.TabStop = False
        UltraGridColumn26.Width = 55
        UltraGridColumn27.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance36.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance36.TextHAlignAsString = "Center"
        UltraGridColumn27.CellAppearance = Appearance36
        UltraGridColumn27.Header.Caption = "Sub" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Total"
        UltraGridColumn27.MaxWidth = 55
        UltraGridColumn27.MinWidth = 55
        UltraGridColumn27.TabStop = False
        UltraGridColumn27.Width = 55
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Order"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridPO.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridPO.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridPO.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridPO.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPO.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance39.BackColor = System.Drawing.Color.Transparent
        Me.gridPO.DisplayLayout.Override.CardAreaAppearance = Appearance39
        Me.gridPO.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridPO.DisplayLayout.Override.CellPadding = 3
        Me.gridPO.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Arial"
        Appearance37.FontData.SizeInPoints = 9.0!
        Appearance37.ForeColor = System.Drawing.Color.White
        Appearance37.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance37.TextHAlignAsString = "Center"
        Me.gridPO.DisplayLayout.Override.HeaderAppearance = Appearance37
        Me.gridPO.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance40.BorderColor = System.Drawing.Color.LightGray
        Appearance40.TextVAlignAsString = "Middle"
        Me.gridPO.DisplayLayout.Override.RowAppearance = Appearance40
        Me.gridPO.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance41.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance41.BorderColor = System.Drawing.Color.Black
        Appearance41.ForeColor = System.Drawing.Color.Black
        Me.gridPO.DisplayLayout.Override.SelectedRowAppearance = Appearance41
        Me.gridPO.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPO.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPO.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPO.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook2.Appearance = Appearance43
        Me.gridPO.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.gridPO.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Horizontal
        Me.gridPO.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridPO.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridPO.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        Me.gridPO.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridPO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPO.Location = New System.Drawing.Point(24, 80)
        Me.gridPO.Name = "gridPO"
        Me.gridPO.Size = New System.Drawing.Size(768, 376)
        Me.gridPO.TabIndex = 2
        Me.gridPO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'VendorProducts
        '
        Me.VendorProducts.DBSaveReload = True
        '
        'cmbVendors
        '
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendors.Appearance = Appearance38
        Me.cmbVendors.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.SystemColors.Control
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.cmbVendors.ButtonAppearance = Appearance42
        Me.cmbVendors.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbVendors.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendors.Location = New System.Drawing.Point(176, 48)
        Me.cmbVendors.Name = "cmbVendors"
        Me.cmbVendors.Size = New System.Drawing.Size(272, 22)
        Me.cmbVendors.TabIndex = 0
        Me.cmbVendors.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picStar
        '
        Me.picStar.BorderShadowColor = System.Drawing.Color.Empty
        Me.picStar.Image = CType(resources.GetObject("picStar.Image"), Object)
        Me.picStar.Location = New System.Drawing.Point(24, 560)
        Me.picStar.Name = "picStar"
        Me.picStar.Size = New System.Drawing.Size(24, 24)
        Me.picStar.TabIndex = 281
        Me.picStar.Visible = False
        '
        'timLoadProducts
        '
        Me.timLoadProducts.Interval = 10
        '
        'cmdAutoFill
        '
        Me.cmdAutoFill.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance44.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance44.Image = My.Resources.Resources.magic_wand24
        Appearance44.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdAutoFill.Appearance = Appearance44
        Me.cmdAutoFill.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdAutoFill.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAutoFill.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAutoFill.Location = New System.Drawing.Point(287, 552)
        Me.cmdAutoFill.Name = "cmdAutoFill"
        Me.cmdAutoFill.Size = New System.Drawing.Size(96, 40)
        Me.cmdAutoFill.TabIndex = 5
        Me.cmdAutoFill.Text = "Auto"
        Me.cmdAutoFill.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance45.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance45
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(626, 16)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(78, 21)
        Me.UltraLabel6.TabIndex = 283
        Me.UltraLabel6.Text = "Invoice ID:"
        '
        'nmInvoiceID
        '
        Me.nmInvoiceID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance46.ForeColor = System.Drawing.Color.Black
        Appearance46.TextHAlignAsString = "Right"
        Me.nmInvoiceID.Appearance = Appearance46
        Me.nmInvoiceID.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmInvoiceID.CurrencyDisplay = False
        Me.nmInvoiceID.DisplayZero = False
        Me.nmInvoiceID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmInvoiceID.ForeColor = System.Drawing.Color.Black
        Me.nmInvoiceID.Location = New System.Drawing.Point(712, 16)
        Me.nmInvoiceID.MaxValue = 9999999.0R
        Me.nmInvoiceID.MinValue = 0.0R
        Me.nmInvoiceID.Name = "nmInvoiceID"
        Me.nmInvoiceID.Size = New System.Drawing.Size(80, 22)
        Me.nmInvoiceID.TabIndex = 282
        Me.nmInvoiceID.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmInvoiceID.Value = CLng(0)
        '
        'lblTotalCost
        '
        Me.lblTotalCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance47.ForeColor = System.Drawing.Color.DimGray
        Appearance47.TextHAlignAsString = "Right"
        Me.lblTotalCost.Appearance = Appearance47
        Me.lblTotalCost.BackColorInternal = System.Drawing.Color.White
        Me.lblTotalCost.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalCost.Location = New System.Drawing.Point(672, 464)
        Me.lblTotalCost.Name = "lblTotalCost"
        Me.lblTotalCost.Size = New System.Drawing.Size(120, 21)
        Me.lblTotalCost.TabIndex = 317
        Me.lblTotalCost.Text = "$0.00"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance48.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance48
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(608, 464)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel7.TabIndex = 316
        Me.UltraLabel7.Text = "Total:"
        '
        'lblInventoryLocation
        '
        Me.lblInventoryLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance49.ForeColor = System.Drawing.Color.DimGray
        Me.lblInventoryLocation.Appearance = Appearance49
        Me.lblInventoryLocation.BackColorInternal = System.Drawing.Color.White
        Me.lblInventoryLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventoryLocation.Location = New System.Drawing.Point(352, 16)
        Me.lblInventoryLocation.Name = "lblInventoryLocation"
        Me.lblInventoryLocation.Size = New System.Drawing.Size(78, 21)
        Me.lblInventoryLocation.TabIndex = 319
        Me.lblInventoryLocation.Text = "Inventory:"
        Me.lblInventoryLocation.Visible = False
        '
        'cmbInventoryLocations
        '
        Me.cmbInventoryLocations.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInventoryLocations.Appearance = Appearance8
        Me.cmbInventoryLocations.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.SystemColors.Control
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.cmbInventoryLocations.ButtonAppearance = Appearance9
        Me.cmbInventoryLocations.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbInventoryLocations.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventoryLocations.Location = New System.Drawing.Point(432, 16)
        Me.cmbInventoryLocations.Name = "cmbInventoryLocations"
        Me.cmbInventoryLocations.Size = New System.Drawing.Size(272, 22)
        Me.cmbInventoryLocations.TabIndex = 320
        Me.cmbInventoryLocations.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblImportPO
        '
        Me.lblImportPO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance7.TextHAlignAsString = "Left"
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblImportPO.Appearance = Appearance7
        Me.lblImportPO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblImportPO.HotTrackAppearance = Appearance10
        Me.lblImportPO.Location = New System.Drawing.Point(24, 456)
        Me.lblImportPO.Name = "lblImportPO"
        Me.lblImportPO.Size = New System.Drawing.Size(112, 24)
        Me.lblImportPO.TabIndex = 321
        Me.lblImportPO.Text = "Import"
        Me.lblImportPO.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblImportPO.Visible = False
        '
        'ucPurchaseOrderEdit
        '
        Me.Controls.Add(Me.lblImportPO)
        Me.Controls.Add(Me.cmbInventoryLocations)
        Me.Controls.Add(Me.lblInventoryLocation)
        Me.Controls.Add(Me.lblTotalCost)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.nmInvoiceID)
        Me.Controls.Add(Me.cmdAutoFill)
        Me.Controls.Add(Me.picStar)
        Me.Controls.Add(Me.cmbVendors)
        Me.Controls.Add(Me.gridPO)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.nmPONumber)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "ucPurchaseOrderEdit"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.nmPONumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmInvoiceID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInventoryLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
