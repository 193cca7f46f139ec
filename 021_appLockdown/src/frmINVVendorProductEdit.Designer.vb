<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmINVVendorProductEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSKU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPiecesPerUnit As ucIntegerEdit
    Friend WithEvents txtPurchaseName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbPurchaseUnit As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nmVendorPrice As ucIntegerEdit
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbProduct As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkOutofStock As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOverrideImportQty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picInactive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblInactive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picActive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblActive As Infragistics.Win.Misc.UltraLabel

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmINVVendorProductEdit))
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.nmPiecesPerUnit = New ucIntegerEdit()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPurchaseName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSKU = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbPurchaseUnit = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmVendorPrice = New ucIntegerEdit()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbProduct = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkOutofStock = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOverrideImportQty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picInactive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblInactive = New Infragistics.Win.Misc.UltraLabel()
        Me.picActive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblActive = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.nmPiecesPerUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchaseName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSKU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPurchaseUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmVendorPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOutofStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOverrideImportQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nmPiecesPerUnit
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.TextHAlignAsString = "Right"
        Me.nmPiecesPerUnit.Appearance = Appearance1
        Me.nmPiecesPerUnit.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPiecesPerUnit.CurrencyDisplay = False
        Me.nmPiecesPerUnit.DisplayZero = False
        Me.nmPiecesPerUnit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPiecesPerUnit.ForeColor = System.Drawing.Color.Black
        Me.nmPiecesPerUnit.Location = New System.Drawing.Point(144, 160)
        Me.nmPiecesPerUnit.MaxValue = 999999.0R
        Me.nmPiecesPerUnit.MinValue = 0.0R
        Me.nmPiecesPerUnit.Name = "nmPiecesPerUnit"
        Me.nmPiecesPerUnit.Size = New System.Drawing.Size(80, 22)
        Me.nmPiecesPerUnit.TabIndex = 4
        Me.nmPiecesPerUnit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPiecesPerUnit.Value = CType(0, Long)
        '
        'UltraLabel8
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance2
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 160)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel8.TabIndex = 290
        Me.UltraLabel8.Text = "Pieces per Unit:"
        '
        'UltraLabel3
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 112)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel3.TabIndex = 288
        Me.UltraLabel3.Text = "Vendor SKU:"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = My.Resources.help2_24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance4
        Me.cmdHelp.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(168, 264)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 286
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = My.Resources.delete24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance5
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(316, 264)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.ShowFocusRect = False
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 8
        Me.CmdClose.TabStop = False
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.check24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance6
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(20, 264)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance7.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance7
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(384, 24)
        Me.UltraLabel5.TabIndex = 285
        Me.UltraLabel5.Text = "Vendor Product"
        '
        'lblID
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblID.Appearance = Appearance8
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(8, 88)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(112, 21)
        Me.lblID.TabIndex = 284
        Me.lblID.Text = "Vendor Product:"
        '
        'txtPurchaseName
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtPurchaseName.Appearance = Appearance9
        Me.txtPurchaseName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPurchaseName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurchaseName.Location = New System.Drawing.Point(144, 88)
        Me.txtPurchaseName.MaxLength = 50
        Me.txtPurchaseName.Name = "txtPurchaseName"
        Me.txtPurchaseName.Nullable = False
        Me.txtPurchaseName.Size = New System.Drawing.Size(272, 22)
        Me.txtPurchaseName.TabIndex = 1
        Me.txtPurchaseName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel2.Appearance = Appearance10
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(432, 310)
        Me.UltraLabel2.TabIndex = 287
        '
        'txtSKU
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtSKU.Appearance = Appearance11
        Me.txtSKU.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSKU.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSKU.Location = New System.Drawing.Point(144, 112)
        Me.txtSKU.MaxLength = 50
        Me.txtSKU.Name = "txtSKU"
        Me.txtSKU.Nullable = False
        Me.txtSKU.Size = New System.Drawing.Size(272, 22)
        Me.txtSKU.TabIndex = 2
        Me.txtSKU.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbPurchaseUnit
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbPurchaseUnit.Appearance = Appearance12
        Me.cmbPurchaseUnit.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPurchaseUnit.ButtonAppearance = Appearance13
        Me.cmbPurchaseUnit.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPurchaseUnit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPurchaseUnit.Location = New System.Drawing.Point(144, 136)
        Me.cmbPurchaseUnit.Name = "cmbPurchaseUnit"
        Me.cmbPurchaseUnit.Size = New System.Drawing.Size(136, 22)
        Me.cmbPurchaseUnit.TabIndex = 3
        Me.cmbPurchaseUnit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance14
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 136)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel1.TabIndex = 293
        Me.UltraLabel1.Text = "Purchase Unit:"
        '
        'nmVendorPrice
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance15.ForeColor = System.Drawing.Color.Black
        Appearance15.TextHAlignAsString = "Right"
        Me.nmVendorPrice.Appearance = Appearance15
        Me.nmVendorPrice.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmVendorPrice.CurrencyDisplay = True
        Me.nmVendorPrice.DisplayZero = False
        Me.nmVendorPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmVendorPrice.ForeColor = System.Drawing.Color.Black
        Me.nmVendorPrice.Location = New System.Drawing.Point(144, 184)
        Me.nmVendorPrice.MaxValue = 1000000.0R
        Me.nmVendorPrice.MinValue = 0.0R
        Me.nmVendorPrice.Name = "nmVendorPrice"
        Me.nmVendorPrice.Size = New System.Drawing.Size(80, 22)
        Me.nmVendorPrice.TabIndex = 5
        Me.nmVendorPrice.Text = "$0.00"
        Me.nmVendorPrice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmVendorPrice.Value = CType(0, Long)
        '
        'UltraLabel6
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance16
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 184)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel6.TabIndex = 295
        Me.UltraLabel6.Text = "Vendor Price:"
        '
        'cmbProduct
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbProduct.Appearance = Appearance17
        Me.cmbProduct.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbProduct.ButtonAppearance = Appearance18
        Me.cmbProduct.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbProduct.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProduct.Location = New System.Drawing.Point(144, 64)
        Me.cmbProduct.Name = "cmbProduct"
        Me.cmbProduct.Size = New System.Drawing.Size(272, 22)
        Me.cmbProduct.TabIndex = 0
        Me.cmbProduct.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance19
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 64)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel4.TabIndex = 297
        Me.UltraLabel4.Text = "Product:"
        '
        'chkOutofStock
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 10.0!
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.chkOutofStock.Appearance = Appearance20
        Me.chkOutofStock.BackColor = System.Drawing.Color.White
        Me.chkOutofStock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOutofStock.Location = New System.Drawing.Point(8, 208)
        Me.chkOutofStock.Name = "chkOutofStock"
        Me.chkOutofStock.Size = New System.Drawing.Size(149, 20)
        Me.chkOutofStock.TabIndex = 6
        Me.chkOutofStock.Text = "Out of Stock:"
        '
        'chkOverrideImportQty
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 10.0!
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.chkOverrideImportQty.Appearance = Appearance21
        Me.chkOverrideImportQty.BackColor = System.Drawing.Color.White
        Me.chkOverrideImportQty.Location = New System.Drawing.Point(232, 163)
        Me.chkOverrideImportQty.Name = "chkOverrideImportQty"
        Me.chkOverrideImportQty.Size = New System.Drawing.Size(184, 16)
        Me.chkOverrideImportQty.TabIndex = 298
        Me.chkOverrideImportQty.Text = "Override Import Quantity"
        '
        'picInactive
        '
        Me.picInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picInactive.Appearance = Appearance22
        Me.picInactive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInactive.Image = CType(resources.GetObject("picInactive.Image"), Object)
        Me.picInactive.Location = New System.Drawing.Point(320, 8)
        Me.picInactive.Name = "picInactive"
        Me.picInactive.Size = New System.Drawing.Size(23, 23)
        Me.picInactive.TabIndex = 300
        '
        'lblInactive
        '
        Me.lblInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(250, 0, 0)
        Appearance23.TextHAlignAsString = "Left"
        Me.lblInactive.Appearance = Appearance23
        Me.lblInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInactive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInactive.Location = New System.Drawing.Point(344, 8)
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Size = New System.Drawing.Size(104, 32)
        Me.lblInactive.TabIndex = 299
        Me.lblInactive.Text = "Inactive"
        Me.lblInactive.Visible = False
        '
        'picActive
        '
        Me.picActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picActive.Appearance = Appearance24
        Me.picActive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picActive.Image = CType(resources.GetObject("picActive.Image"), Object)
        Me.picActive.Location = New System.Drawing.Point(320, 8)
        Me.picActive.Name = "picActive"
        Me.picActive.Size = New System.Drawing.Size(23, 23)
        Me.picActive.TabIndex = 302
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(0, 192, 0)
        Appearance25.TextHAlignAsString = "Left"
        Me.lblActive.Appearance = Appearance25
        Me.lblActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblActive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActive.Location = New System.Drawing.Point(344, 8)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(80, 32)
        Me.lblActive.TabIndex = 301
        Me.lblActive.Text = "Active"
        Me.lblActive.Visible = False
        '
        'frmINVVendorProductEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 310)
        Me.Controls.Add(Me.picActive)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.picInactive)
        Me.Controls.Add(Me.lblInactive)
        Me.Controls.Add(Me.chkOverrideImportQty)
        Me.Controls.Add(Me.chkOutofStock)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmbProduct)
        Me.Controls.Add(Me.nmVendorPrice)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmbPurchaseUnit)
        Me.Controls.Add(Me.txtSKU)
        Me.Controls.Add(Me.nmPiecesPerUnit)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtPurchaseName)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmINVVendorProductEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vendor Product"
        CType(Me.nmPiecesPerUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchaseName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSKU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPurchaseUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmVendorPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOutofStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOverrideImportQty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
