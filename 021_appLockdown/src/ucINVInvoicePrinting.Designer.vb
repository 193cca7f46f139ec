<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucINVInvoicePrinting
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

    Friend WithEvents chkResidentDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentHousing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGroupSales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvoice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkResidentList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbInvoices As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picResidentFilter As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picProductPurchases As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkBillofLading As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPullSheet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picCustomerFilter As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picDateFilter As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents nmReceiptCopies As ucIntegerEdit
    Friend WithEvents chkOrderVerification As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents optVerification As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents txtReceiptMessage As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblReceiptMessage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picReceiptMessage As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkResidentHousingSubtotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBulkProductList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductInvoice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResPickList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGroupSalesProducts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvoiceBackorders As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBlindReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUnverifiedOrderDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkResQtyDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbResQtyDetailType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkResidentReceiptsAltPicklistOnly As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkStartOverRpt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentHousingReceiptNumber As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCreditReasons As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucINVInvoicePrinting))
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
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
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
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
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
        Me.chkResidentDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentHousing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGroupSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.chkResidentList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbInvoices = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkBillofLading = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPullSheet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOrderVerification = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.optVerification = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.txtReceiptMessage = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblReceiptMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.chkResidentHousingSubtotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBulkProductList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResPickList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGroupSalesProducts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvoiceBackorders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBlindReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUnverifiedOrderDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.chkResQtyDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbResQtyDetailType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkResidentReceiptsAltPicklistOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkStartOverRpt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentHousingReceiptNumber = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCreditReasons = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picReceiptMessage = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picDateFilter = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picCustomerFilter = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picProductPurchases = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picResidentFilter = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.nmReceiptCopies = New appLockdown.ucIntegerEdit()
        Me.picTime = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        CType(Me.chkResidentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentHousing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBillofLading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPullSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOrderVerification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optVerification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceiptMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentHousingSubtotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBulkProductList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResPickList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupSalesProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvoiceBackorders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBlindReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnverifiedOrderDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResQtyDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbResQtyDetailType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentReceiptsAltPicklistOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStartOverRpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentHousingReceiptNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCreditReasons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmReceiptCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkResidentDetails
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 11.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentDetails.Appearance = Appearance1
        Me.chkResidentDetails.BackColor = System.Drawing.Color.White
        Me.chkResidentDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentDetails.Location = New System.Drawing.Point(72, 248)
        Me.chkResidentDetails.Name = "chkResidentDetails"
        Me.chkResidentDetails.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentDetails.TabIndex = 7
        Me.chkResidentDetails.Text = "Resident Details"
        '
        'chkResidentHousing
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 11.0!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentHousing.Appearance = Appearance2
        Me.chkResidentHousing.BackColor = System.Drawing.Color.White
        Me.chkResidentHousing.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentHousing.Checked = True
        Me.chkResidentHousing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResidentHousing.Location = New System.Drawing.Point(72, 152)
        Me.chkResidentHousing.Name = "chkResidentHousing"
        Me.chkResidentHousing.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentHousing.TabIndex = 3
        Me.chkResidentHousing.Text = "Resident Housing List"
        '
        'chkGroupSales
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 11.0!
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGroupSales.Appearance = Appearance3
        Me.chkGroupSales.BackColor = System.Drawing.Color.White
        Me.chkGroupSales.BackColorInternal = System.Drawing.Color.White
        Me.chkGroupSales.Checked = True
        Me.chkGroupSales.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGroupSales.Location = New System.Drawing.Point(72, 200)
        Me.chkGroupSales.Name = "chkGroupSales"
        Me.chkGroupSales.Size = New System.Drawing.Size(168, 20)
        Me.chkGroupSales.TabIndex = 5
        Me.chkGroupSales.Text = "Group Sales"
        '
        'chkResidentReceipts
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 11.0!
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentReceipts.Appearance = Appearance4
        Me.chkResidentReceipts.BackColor = System.Drawing.Color.White
        Me.chkResidentReceipts.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentReceipts.Checked = True
        Me.chkResidentReceipts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResidentReceipts.Location = New System.Drawing.Point(72, 224)
        Me.chkResidentReceipts.Name = "chkResidentReceipts"
        Me.chkResidentReceipts.Size = New System.Drawing.Size(208, 20)
        Me.chkResidentReceipts.TabIndex = 6
        Me.chkResidentReceipts.Text = "Resident Receipts"
        '
        'chkInvoice
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInvoice.Appearance = Appearance5
        Me.chkInvoice.BackColor = System.Drawing.Color.White
        Me.chkInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkInvoice.Checked = True
        Me.chkInvoice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInvoice.Location = New System.Drawing.Point(72, 104)
        Me.chkInvoice.Name = "chkInvoice"
        Me.chkInvoice.Size = New System.Drawing.Size(176, 20)
        Me.chkInvoice.TabIndex = 1
        Me.chkInvoice.Text = "Invoice"
        '
        'chkProductList
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 11.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductList.Appearance = Appearance6
        Me.chkProductList.BackColor = System.Drawing.Color.White
        Me.chkProductList.BackColorInternal = System.Drawing.Color.White
        Me.chkProductList.Checked = True
        Me.chkProductList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProductList.Location = New System.Drawing.Point(72, 176)
        Me.chkProductList.Name = "chkProductList"
        Me.chkProductList.Size = New System.Drawing.Size(176, 20)
        Me.chkProductList.TabIndex = 4
        Me.chkProductList.Text = "Product List"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdView.Appearance = Appearance7
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(56, 480)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 9
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdHelp.Appearance = Appearance8
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(322, 480)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 260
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
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.CmdClose.Appearance = Appearance9
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(455, 480)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 11
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdPrint.Appearance = Appearance10
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(189, 480)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 10
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkResidentList
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 11.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentList.Appearance = Appearance11
        Me.chkResidentList.BackColor = System.Drawing.Color.White
        Me.chkResidentList.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentList.Checked = True
        Me.chkResidentList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResidentList.Location = New System.Drawing.Point(72, 128)
        Me.chkResidentList.Name = "chkResidentList"
        Me.chkResidentList.Size = New System.Drawing.Size(176, 20)
        Me.chkResidentList.TabIndex = 2
        Me.chkResidentList.Text = "Resident List"
        '
        'cmbInvoices
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInvoices.Appearance = Appearance12
        Me.cmbInvoices.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInvoices.ButtonAppearance = Appearance13
        Me.cmbInvoices.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbInvoices.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInvoices.Location = New System.Drawing.Point(64, 40)
        Me.cmbInvoices.Name = "cmbInvoices"
        Me.cmbInvoices.Size = New System.Drawing.Size(480, 25)
        Me.cmbInvoices.TabIndex = 0
        Me.cmbInvoices.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance14.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance14
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 72)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(329, 24)
        Me.UltraLabel2.TabIndex = 259
        Me.UltraLabel2.Text = "Invoice Reports"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance15.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance15
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(24, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(297, 24)
        Me.UltraLabel5.TabIndex = 258
        Me.UltraLabel5.Text = "Select a Customer Invoice"
        '
        'chkBillofLading
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 11.0!
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBillofLading.Appearance = Appearance16
        Me.chkBillofLading.BackColor = System.Drawing.Color.White
        Me.chkBillofLading.BackColorInternal = System.Drawing.Color.White
        Me.chkBillofLading.Location = New System.Drawing.Point(72, 272)
        Me.chkBillofLading.Name = "chkBillofLading"
        Me.chkBillofLading.Size = New System.Drawing.Size(256, 20)
        Me.chkBillofLading.TabIndex = 8
        Me.chkBillofLading.Text = "Bill of Lading"
        '
        'chkPullSheet
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 11.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPullSheet.Appearance = Appearance17
        Me.chkPullSheet.BackColor = System.Drawing.Color.White
        Me.chkPullSheet.BackColorInternal = System.Drawing.Color.White
        Me.chkPullSheet.Location = New System.Drawing.Point(72, 296)
        Me.chkPullSheet.Name = "chkPullSheet"
        Me.chkPullSheet.Size = New System.Drawing.Size(256, 20)
        Me.chkPullSheet.TabIndex = 284
        Me.chkPullSheet.Text = "Pull Sheet"
        '
        'chkOrderVerification
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 11.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOrderVerification.Appearance = Appearance18
        Me.chkOrderVerification.BackColor = System.Drawing.Color.White
        Me.chkOrderVerification.BackColorInternal = System.Drawing.Color.White
        Me.chkOrderVerification.Location = New System.Drawing.Point(72, 320)
        Me.chkOrderVerification.Name = "chkOrderVerification"
        Me.chkOrderVerification.Size = New System.Drawing.Size(152, 20)
        Me.chkOrderVerification.TabIndex = 296
        Me.chkOrderVerification.Text = "Order Verification"
        '
        'optVerification
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.optVerification.Appearance = Appearance19
        Me.optVerification.BackColor = System.Drawing.Color.White
        Me.optVerification.BackColorInternal = System.Drawing.Color.White
        Me.optVerification.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optVerification.CheckedIndex = 0
        ValueListItem1.DataValue = CType(0, Short)
        ValueListItem1.DisplayText = "All"
        ValueListItem2.DataValue = CType(1, Short)
        ValueListItem2.DisplayText = "Unverified"
        ValueListItem3.DataValue = CType(2, Short)
        ValueListItem3.DisplayText = "Verified"
        Me.optVerification.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.optVerification.ItemSpacingHorizontal = 7
        Me.optVerification.Location = New System.Drawing.Point(240, 320)
        Me.optVerification.Name = "optVerification"
        Me.optVerification.Size = New System.Drawing.Size(280, 24)
        Me.optVerification.TabIndex = 297
        Me.optVerification.TabStop = False
        Me.optVerification.Text = "All"
        '
        'txtReceiptMessage
        '
        Me.txtReceiptMessage.AcceptsReturn = True
        Me.txtReceiptMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtReceiptMessage.Location = New System.Drawing.Point(360, 400)
        Me.txtReceiptMessage.Multiline = True
        Me.txtReceiptMessage.Name = "txtReceiptMessage"
        Me.txtReceiptMessage.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReceiptMessage.Size = New System.Drawing.Size(240, 72)
        Me.txtReceiptMessage.TabIndex = 298
        Me.txtReceiptMessage.Visible = False
        '
        'lblReceiptMessage
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.lblReceiptMessage.Appearance = Appearance20
        Me.lblReceiptMessage.BackColorInternal = System.Drawing.Color.White
        Me.lblReceiptMessage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptMessage.Location = New System.Drawing.Point(360, 376)
        Me.lblReceiptMessage.Name = "lblReceiptMessage"
        Me.lblReceiptMessage.Size = New System.Drawing.Size(120, 21)
        Me.lblReceiptMessage.TabIndex = 299
        Me.lblReceiptMessage.Text = "Receipt Message:"
        Me.lblReceiptMessage.Visible = False
        '
        'chkResidentHousingSubtotals
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentHousingSubtotals.Appearance = Appearance21
        Me.chkResidentHousingSubtotals.BackColor = System.Drawing.Color.White
        Me.chkResidentHousingSubtotals.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentHousingSubtotals.Location = New System.Drawing.Point(312, 152)
        Me.chkResidentHousingSubtotals.Name = "chkResidentHousingSubtotals"
        Me.chkResidentHousingSubtotals.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentHousingSubtotals.TabIndex = 319
        Me.chkResidentHousingSubtotals.Text = "Resident Housing Totals"
        '
        'chkBulkProductList
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 11.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBulkProductList.Appearance = Appearance22
        Me.chkBulkProductList.BackColor = System.Drawing.Color.White
        Me.chkBulkProductList.BackColorInternal = System.Drawing.Color.White
        Me.chkBulkProductList.Location = New System.Drawing.Point(312, 176)
        Me.chkBulkProductList.Name = "chkBulkProductList"
        Me.chkBulkProductList.Size = New System.Drawing.Size(176, 20)
        Me.chkBulkProductList.TabIndex = 320
        Me.chkBulkProductList.Text = "Bulk Product List"
        '
        'chkProductInvoice
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 11.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductInvoice.Appearance = Appearance23
        Me.chkProductInvoice.BackColor = System.Drawing.Color.White
        Me.chkProductInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkProductInvoice.Location = New System.Drawing.Point(312, 104)
        Me.chkProductInvoice.Name = "chkProductInvoice"
        Me.chkProductInvoice.Size = New System.Drawing.Size(176, 20)
        Me.chkProductInvoice.TabIndex = 321
        Me.chkProductInvoice.Text = "Product Invoice"
        '
        'chkResPickList
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 11.0!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResPickList.Appearance = Appearance24
        Me.chkResPickList.BackColor = System.Drawing.Color.White
        Me.chkResPickList.BackColorInternal = System.Drawing.Color.White
        Me.chkResPickList.Location = New System.Drawing.Point(312, 128)
        Me.chkResPickList.Name = "chkResPickList"
        Me.chkResPickList.Size = New System.Drawing.Size(256, 20)
        Me.chkResPickList.TabIndex = 322
        Me.chkResPickList.Text = "Resident Housing Picklist"
        '
        'chkGroupSalesProducts
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 11.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGroupSalesProducts.Appearance = Appearance25
        Me.chkGroupSalesProducts.BackColor = System.Drawing.Color.White
        Me.chkGroupSalesProducts.BackColorInternal = System.Drawing.Color.White
        Me.chkGroupSalesProducts.Location = New System.Drawing.Point(72, 344)
        Me.chkGroupSalesProducts.Name = "chkGroupSalesProducts"
        Me.chkGroupSalesProducts.Size = New System.Drawing.Size(184, 20)
        Me.chkGroupSalesProducts.TabIndex = 323
        Me.chkGroupSalesProducts.Text = "Group Sales Products"
        '
        'chkInvoiceBackorders
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 11.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInvoiceBackorders.Appearance = Appearance26
        Me.chkInvoiceBackorders.BackColor = System.Drawing.Color.White
        Me.chkInvoiceBackorders.BackColorInternal = System.Drawing.Color.White
        Me.chkInvoiceBackorders.Location = New System.Drawing.Point(72, 368)
        Me.chkInvoiceBackorders.Name = "chkInvoiceBackorders"
        Me.chkInvoiceBackorders.Size = New System.Drawing.Size(184, 20)
        Me.chkInvoiceBackorders.TabIndex = 324
        Me.chkInvoiceBackorders.Text = "Invoice Backorders"
        '
        'chkBlindReceipts
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 11.0!
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBlindReceipts.Appearance = Appearance27
        Me.chkBlindReceipts.BackColor = System.Drawing.Color.White
        Me.chkBlindReceipts.BackColorInternal = System.Drawing.Color.White
        Me.chkBlindReceipts.Location = New System.Drawing.Point(312, 200)
        Me.chkBlindReceipts.Name = "chkBlindReceipts"
        Me.chkBlindReceipts.Size = New System.Drawing.Size(176, 20)
        Me.chkBlindReceipts.TabIndex = 325
        Me.chkBlindReceipts.Text = "Blind Receipts"
        '
        'chkUnverifiedOrderDetails
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 11.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkUnverifiedOrderDetails.Appearance = Appearance28
        Me.chkUnverifiedOrderDetails.BackColor = System.Drawing.Color.White
        Me.chkUnverifiedOrderDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkUnverifiedOrderDetails.Location = New System.Drawing.Point(72, 392)
        Me.chkUnverifiedOrderDetails.Name = "chkUnverifiedOrderDetails"
        Me.chkUnverifiedOrderDetails.Size = New System.Drawing.Size(200, 20)
        Me.chkUnverifiedOrderDetails.TabIndex = 326
        Me.chkUnverifiedOrderDetails.Text = "Unverified Order Details"
        '
        'lblBackground
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance29
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(641, 527)
        Me.lblBackground.TabIndex = 327
        '
        'chkResQtyDetails
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.FontData.Name = "Arial"
        Appearance30.FontData.SizeInPoints = 11.0!
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResQtyDetails.Appearance = Appearance30
        Me.chkResQtyDetails.BackColor = System.Drawing.Color.White
        Me.chkResQtyDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkResQtyDetails.Location = New System.Drawing.Point(312, 224)
        Me.chkResQtyDetails.Name = "chkResQtyDetails"
        Me.chkResQtyDetails.Size = New System.Drawing.Size(176, 20)
        Me.chkResQtyDetails.TabIndex = 328
        Me.chkResQtyDetails.Text = "Resident Qty Details"
        '
        'cmbResQtyDetailType
        '
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbResQtyDetailType.Appearance = Appearance31
        Me.cmbResQtyDetailType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.SystemColors.Control
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbResQtyDetailType.ButtonAppearance = Appearance32
        Me.cmbResQtyDetailType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbResQtyDetailType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem4.DataValue = 0
        ValueListItem4.DisplayText = "All"
        ValueListItem5.DataValue = 2
        ValueListItem5.DisplayText = "Accepted"
        ValueListItem6.DataValue = 1
        ValueListItem6.DisplayText = "Rejected"
        ValueListItem7.DataValue = 3
        ValueListItem7.DisplayText = "Delivered"
        Me.cmbResQtyDetailType.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7})
        Me.cmbResQtyDetailType.Location = New System.Drawing.Point(480, 224)
        Me.cmbResQtyDetailType.Name = "cmbResQtyDetailType"
        Me.cmbResQtyDetailType.Size = New System.Drawing.Size(104, 22)
        Me.cmbResQtyDetailType.TabIndex = 329
        Me.cmbResQtyDetailType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkResidentReceiptsAltPicklistOnly
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.FontData.Name = "Arial"
        Appearance33.FontData.SizeInPoints = 11.0!
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentReceiptsAltPicklistOnly.Appearance = Appearance33
        Me.chkResidentReceiptsAltPicklistOnly.BackColor = System.Drawing.Color.White
        Me.chkResidentReceiptsAltPicklistOnly.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentReceiptsAltPicklistOnly.Location = New System.Drawing.Point(312, 248)
        Me.chkResidentReceiptsAltPicklistOnly.Name = "chkResidentReceiptsAltPicklistOnly"
        Me.chkResidentReceiptsAltPicklistOnly.Size = New System.Drawing.Size(280, 20)
        Me.chkResidentReceiptsAltPicklistOnly.TabIndex = 330
        Me.chkResidentReceiptsAltPicklistOnly.Text = "Resident Receipts Alt Picklist Only"
        '
        'chkStartOverRpt
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.FontData.Name = "Arial"
        Appearance34.FontData.SizeInPoints = 11.0!
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkStartOverRpt.Appearance = Appearance34
        Me.chkStartOverRpt.BackColor = System.Drawing.Color.White
        Me.chkStartOverRpt.BackColorInternal = System.Drawing.Color.White
        Me.chkStartOverRpt.Location = New System.Drawing.Point(72, 416)
        Me.chkStartOverRpt.Name = "chkStartOverRpt"
        Me.chkStartOverRpt.Size = New System.Drawing.Size(248, 20)
        Me.chkStartOverRpt.TabIndex = 331
        Me.chkStartOverRpt.Text = "Order Verification Start Overs"
        '
        'chkResidentHousingReceiptNumber
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.FontData.Name = "Arial"
        Appearance35.FontData.SizeInPoints = 11.0!
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentHousingReceiptNumber.Appearance = Appearance35
        Me.chkResidentHousingReceiptNumber.BackColor = System.Drawing.Color.White
        Me.chkResidentHousingReceiptNumber.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentHousingReceiptNumber.Location = New System.Drawing.Point(312, 272)
        Me.chkResidentHousingReceiptNumber.Name = "chkResidentHousingReceiptNumber"
        Me.chkResidentHousingReceiptNumber.Size = New System.Drawing.Size(304, 20)
        Me.chkResidentHousingReceiptNumber.TabIndex = 332
        Me.chkResidentHousingReceiptNumber.Text = "Resident Housing List Receipt Number"
        '
        'chkCreditReasons
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance36.FontData.BoldAsString = "True"
        Appearance36.FontData.Name = "Arial"
        Appearance36.FontData.SizeInPoints = 11.0!
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCreditReasons.Appearance = Appearance36
        Me.chkCreditReasons.BackColor = System.Drawing.Color.White
        Me.chkCreditReasons.BackColorInternal = System.Drawing.Color.White
        Me.chkCreditReasons.Location = New System.Drawing.Point(72, 440)
        Me.chkCreditReasons.Name = "chkCreditReasons"
        Me.chkCreditReasons.Size = New System.Drawing.Size(184, 20)
        Me.chkCreditReasons.TabIndex = 333
        Me.chkCreditReasons.Text = "Credit Reasons"
        '
        'picReceiptMessage
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picReceiptMessage.Appearance = Appearance37
        Me.picReceiptMessage.BorderShadowColor = System.Drawing.Color.Empty
        Me.picReceiptMessage.Image = CType(resources.GetObject("picReceiptMessage.Image"), Object)
        Me.picReceiptMessage.Location = New System.Drawing.Point(280, 224)
        Me.picReceiptMessage.Name = "picReceiptMessage"
        Me.picReceiptMessage.Size = New System.Drawing.Size(24, 24)
        Me.picReceiptMessage.TabIndex = 300
        '
        'picDateFilter
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picDateFilter.Appearance = Appearance38
        Me.picDateFilter.BorderShadowColor = System.Drawing.Color.Empty
        Me.picDateFilter.Image = CType(resources.GetObject("picDateFilter.Image"), Object)
        Me.picDateFilter.Location = New System.Drawing.Point(584, 40)
        Me.picDateFilter.Name = "picDateFilter"
        Me.picDateFilter.Size = New System.Drawing.Size(24, 24)
        Me.picDateFilter.TabIndex = 294
        '
        'picCustomerFilter
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picCustomerFilter.Appearance = Appearance39
        Me.picCustomerFilter.BorderShadowColor = System.Drawing.Color.Empty
        Me.picCustomerFilter.Image = CType(resources.GetObject("picCustomerFilter.Image"), Object)
        Me.picCustomerFilter.Location = New System.Drawing.Point(552, 40)
        Me.picCustomerFilter.Name = "picCustomerFilter"
        Me.picCustomerFilter.Size = New System.Drawing.Size(24, 24)
        Me.picCustomerFilter.TabIndex = 293
        '
        'picProductPurchases
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picProductPurchases.Appearance = Appearance40
        Me.picProductPurchases.BorderShadowColor = System.Drawing.Color.Empty
        Me.picProductPurchases.Image = CType(resources.GetObject("picProductPurchases.Image"), Object)
        Me.picProductPurchases.Location = New System.Drawing.Point(232, 248)
        Me.picProductPurchases.Name = "picProductPurchases"
        Me.picProductPurchases.Size = New System.Drawing.Size(24, 24)
        Me.picProductPurchases.TabIndex = 283
        '
        'picResidentFilter
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picResidentFilter.Appearance = Appearance41
        Me.picResidentFilter.BorderShadowColor = System.Drawing.Color.Empty
        Me.picResidentFilter.Image = CType(resources.GetObject("picResidentFilter.Image"), Object)
        Me.picResidentFilter.Location = New System.Drawing.Point(224, 224)
        Me.picResidentFilter.Name = "picResidentFilter"
        Me.picResidentFilter.Size = New System.Drawing.Size(24, 24)
        Me.picResidentFilter.TabIndex = 282
        '
        'nmReceiptCopies
        '
        Appearance42.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance42.ForeColor = System.Drawing.Color.Black
        Appearance42.TextHAlignAsString = "Right"
        Me.nmReceiptCopies.Appearance = Appearance42
        Me.nmReceiptCopies.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmReceiptCopies.CurrencyDisplay = False
        Me.nmReceiptCopies.DisplayZero = False
        Me.nmReceiptCopies.ForeColor = System.Drawing.Color.Black
        Me.nmReceiptCopies.Location = New System.Drawing.Point(250, 224)
        Me.nmReceiptCopies.MaxValue = 9.0R
        Me.nmReceiptCopies.MinValue = 1.0R
        Me.nmReceiptCopies.Name = "nmReceiptCopies"
        Me.nmReceiptCopies.Size = New System.Drawing.Size(16, 19)
        Me.nmReceiptCopies.TabIndex = 295
        Me.nmReceiptCopies.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmReceiptCopies.Value = CType(0, Long)
        '
        'picTime
        '
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picTime.Appearance = Appearance43
        Me.picTime.BorderShadowColor = System.Drawing.Color.Empty
        Me.picTime.Image = CType(resources.GetObject("picTime.Image"), Object)
        Me.picTime.Location = New System.Drawing.Point(616, 40)
        Me.picTime.Name = "picTime"
        Me.picTime.Size = New System.Drawing.Size(24, 24)
        Me.picTime.TabIndex = 335
        '
        'ucINVInvoicePrinting
        '
        Me.Controls.Add(Me.picTime)
        Me.Controls.Add(Me.chkCreditReasons)
        Me.Controls.Add(Me.chkResidentHousingReceiptNumber)
        Me.Controls.Add(Me.chkStartOverRpt)
        Me.Controls.Add(Me.chkResidentReceiptsAltPicklistOnly)
        Me.Controls.Add(Me.cmbResQtyDetailType)
        Me.Controls.Add(Me.chkResQtyDetails)
        Me.Controls.Add(Me.chkUnverifiedOrderDetails)
        Me.Controls.Add(Me.chkBlindReceipts)
        Me.Controls.Add(Me.chkInvoiceBackorders)
        Me.Controls.Add(Me.chkGroupSalesProducts)
        Me.Controls.Add(Me.chkResPickList)
        Me.Controls.Add(Me.chkProductInvoice)
        Me.Controls.Add(Me.chkBulkProductList)
        Me.Controls.Add(Me.chkResidentHousingSubtotals)
        Me.Controls.Add(Me.picReceiptMessage)
        Me.Controls.Add(Me.lblReceiptMessage)
        Me.Controls.Add(Me.txtReceiptMessage)
        Me.Controls.Add(Me.optVerification)
        Me.Controls.Add(Me.chkOrderVerification)
        Me.Controls.Add(Me.nmReceiptCopies)
        Me.Controls.Add(Me.picDateFilter)
        Me.Controls.Add(Me.picCustomerFilter)
        Me.Controls.Add(Me.chkPullSheet)
        Me.Controls.Add(Me.chkBillofLading)
        Me.Controls.Add(Me.picProductPurchases)
        Me.Controls.Add(Me.picResidentFilter)
        Me.Controls.Add(Me.chkResidentDetails)
        Me.Controls.Add(Me.chkResidentHousing)
        Me.Controls.Add(Me.chkGroupSales)
        Me.Controls.Add(Me.chkResidentReceipts)
        Me.Controls.Add(Me.chkInvoice)
        Me.Controls.Add(Me.chkProductList)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.chkResidentList)
        Me.Controls.Add(Me.cmbInvoices)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblBackground)
        Me.Name = "ucINVInvoicePrinting"
        Me.Size = New System.Drawing.Size(641, 527)
        CType(Me.chkResidentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentHousing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBillofLading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPullSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOrderVerification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optVerification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceiptMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentHousingSubtotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBulkProductList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResPickList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupSalesProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvoiceBackorders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBlindReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnverifiedOrderDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResQtyDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbResQtyDetailType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentReceiptsAltPicklistOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStartOverRpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentHousingReceiptNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCreditReasons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmReceiptCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents picTime As Infragistics.Win.UltraWinEditors.UltraPictureBox
End Class
