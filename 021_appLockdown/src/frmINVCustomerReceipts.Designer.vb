<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmINVCustomerReceipts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmINVCustomerReceipts))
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
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkOrderVerification = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmReceiptCopies = New ucIntegerEdit()
        Me.chkPullSheet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBillofLading = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picResidentFilter = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.chkResidentDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentHousing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGroupSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAuthorizeStatement = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel113 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSeparatePullReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResPickList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentHousingSubtotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBulkProductList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBulkUnits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtInvoiceComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbReceiptSort = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkZeroItemReceiptPrinting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSpanishName = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBlindReceiptPrinter = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkBlindReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.chkOrderVerification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmReceiptCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPullSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBillofLading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentHousing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuthorizeStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSeparatePullReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResPickList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentHousingSubtotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBulkProductList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBulkUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReceiptSort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkZeroItemReceiptPrinting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSpanishName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBlindReceiptPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBlindReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance1.Image = My.Resources.help2_24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance1
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(244, 462)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 26
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(388, 462)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 27
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(92, 462)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 25
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel2.Appearance = Appearance4
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(576, 522)
        Me.UltraLabel2.TabIndex = 275
        '
        'chkOrderVerification
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkOrderVerification.Appearance = Appearance5
        Me.chkOrderVerification.BackColor = System.Drawing.Color.White
        Me.chkOrderVerification.Location = New System.Drawing.Point(64, 296)
        Me.chkOrderVerification.Name = "chkOrderVerification"
        Me.chkOrderVerification.Size = New System.Drawing.Size(256, 20)
        Me.chkOrderVerification.TabIndex = 12
        Me.chkOrderVerification.Text = "Order Verification"
        '
        'nmReceiptCopies
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance6.ForeColor = System.Drawing.Color.Black
        Appearance6.TextHAlignAsString = "Right"
        Me.nmReceiptCopies.Appearance = Appearance6
        Me.nmReceiptCopies.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmReceiptCopies.CurrencyDisplay = False
        Me.nmReceiptCopies.DisplayZero = False
        Me.nmReceiptCopies.ForeColor = System.Drawing.Color.Black
        Me.nmReceiptCopies.Location = New System.Drawing.Point(248, 200)
        Me.nmReceiptCopies.MaxValue = 9.0R
        Me.nmReceiptCopies.MinValue = 1.0R
        Me.nmReceiptCopies.Name = "nmReceiptCopies"
        Me.nmReceiptCopies.Size = New System.Drawing.Size(16, 19)
        Me.nmReceiptCopies.TabIndex = 8
        Me.nmReceiptCopies.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmReceiptCopies.Value = 0L
        '
        'chkPullSheet
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 11.0!
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkPullSheet.Appearance = Appearance7
        Me.chkPullSheet.BackColor = System.Drawing.Color.White
        Me.chkPullSheet.Location = New System.Drawing.Point(64, 272)
        Me.chkPullSheet.Name = "chkPullSheet"
        Me.chkPullSheet.Size = New System.Drawing.Size(256, 20)
        Me.chkPullSheet.TabIndex = 11
        Me.chkPullSheet.Text = "Pull Sheet"
        '
        'chkBillofLading
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.FontData.SizeInPoints = 11.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkBillofLading.Appearance = Appearance8
        Me.chkBillofLading.BackColor = System.Drawing.Color.White
        Me.chkBillofLading.Location = New System.Drawing.Point(64, 248)
        Me.chkBillofLading.Name = "chkBillofLading"
        Me.chkBillofLading.Size = New System.Drawing.Size(256, 20)
        Me.chkBillofLading.TabIndex = 10
        Me.chkBillofLading.Text = "Bill of Lading"
        '
        'picResidentFilter
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picResidentFilter.Appearance = Appearance9
        Me.picResidentFilter.BorderShadowColor = System.Drawing.Color.Empty
        Me.picResidentFilter.Image = resources.GetObject("picResidentFilter.Image")
        Me.picResidentFilter.Location = New System.Drawing.Point(224, 200)
        Me.picResidentFilter.Name = "picResidentFilter"
        Me.picResidentFilter.Size = New System.Drawing.Size(24, 24)
        Me.picResidentFilter.TabIndex = 7
        '
        'chkResidentDetails
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 11.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkResidentDetails.Appearance = Appearance10
        Me.chkResidentDetails.BackColor = System.Drawing.Color.White
        Me.chkResidentDetails.Location = New System.Drawing.Point(64, 224)
        Me.chkResidentDetails.Name = "chkResidentDetails"
        Me.chkResidentDetails.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentDetails.TabIndex = 9
        Me.chkResidentDetails.Text = "Resident Details"
        '
        'chkResidentHousing
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 11.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkResidentHousing.Appearance = Appearance11
        Me.chkResidentHousing.BackColor = System.Drawing.Color.White
        Me.chkResidentHousing.Checked = True
        Me.chkResidentHousing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResidentHousing.Location = New System.Drawing.Point(64, 128)
        Me.chkResidentHousing.Name = "chkResidentHousing"
        Me.chkResidentHousing.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentHousing.TabIndex = 3
        Me.chkResidentHousing.Text = "Resident Housing List"
        '
        'chkGroupSales
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 11.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkGroupSales.Appearance = Appearance12
        Me.chkGroupSales.BackColor = System.Drawing.Color.White
        Me.chkGroupSales.Checked = True
        Me.chkGroupSales.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGroupSales.Location = New System.Drawing.Point(64, 176)
        Me.chkGroupSales.Name = "chkGroupSales"
        Me.chkGroupSales.Size = New System.Drawing.Size(168, 20)
        Me.chkGroupSales.TabIndex = 5
        Me.chkGroupSales.Text = "Group Sales"
        '
        'chkResidentReceipts
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 11.0!
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkResidentReceipts.Appearance = Appearance13
        Me.chkResidentReceipts.BackColor = System.Drawing.Color.White
        Me.chkResidentReceipts.Checked = True
        Me.chkResidentReceipts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResidentReceipts.Location = New System.Drawing.Point(64, 200)
        Me.chkResidentReceipts.Name = "chkResidentReceipts"
        Me.chkResidentReceipts.Size = New System.Drawing.Size(208, 20)
        Me.chkResidentReceipts.TabIndex = 6
        Me.chkResidentReceipts.Text = "Resident Receipts"
        '
        'chkInvoice
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 11.0!
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkInvoice.Appearance = Appearance14
        Me.chkInvoice.BackColor = System.Drawing.Color.White
        Me.chkInvoice.Checked = True
        Me.chkInvoice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInvoice.Location = New System.Drawing.Point(64, 56)
        Me.chkInvoice.Name = "chkInvoice"
        Me.chkInvoice.Size = New System.Drawing.Size(176, 20)
        Me.chkInvoice.TabIndex = 0
        Me.chkInvoice.Text = "Invoice"
        '
        'chkProductList
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkProductList.Appearance = Appearance15
        Me.chkProductList.BackColor = System.Drawing.Color.White
        Me.chkProductList.Checked = True
        Me.chkProductList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProductList.Location = New System.Drawing.Point(64, 152)
        Me.chkProductList.Name = "chkProductList"
        Me.chkProductList.Size = New System.Drawing.Size(176, 20)
        Me.chkProductList.TabIndex = 4
        Me.chkProductList.Text = "Product List"
        '
        'chkResidentList
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 11.0!
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkResidentList.Appearance = Appearance16
        Me.chkResidentList.BackColor = System.Drawing.Color.White
        Me.chkResidentList.Checked = True
        Me.chkResidentList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResidentList.Location = New System.Drawing.Point(64, 104)
        Me.chkResidentList.Name = "chkResidentList"
        Me.chkResidentList.Size = New System.Drawing.Size(176, 20)
        Me.chkResidentList.TabIndex = 2
        Me.chkResidentList.Text = "Resident List"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance17.TextHAlignAsString = "Left"
        Me.UltraLabel1.Appearance = Appearance17
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 24)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(216, 24)
        Me.UltraLabel1.TabIndex = 305
        Me.UltraLabel1.Text = "Default Reports"
        '
        'txtAuthorizeStatement
        '
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtAuthorizeStatement.Appearance = Appearance18
        Me.txtAuthorizeStatement.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAuthorizeStatement.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuthorizeStatement.Location = New System.Drawing.Point(192, 384)
        Me.txtAuthorizeStatement.Name = "txtAuthorizeStatement"
        Me.txtAuthorizeStatement.Size = New System.Drawing.Size(336, 22)
        Me.txtAuthorizeStatement.TabIndex = 23
        Me.txtAuthorizeStatement.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel113
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance19.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel113.Appearance = Appearance19
        Me.UltraLabel113.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel113.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel113.Location = New System.Drawing.Point(64, 384)
        Me.UltraLabel113.Name = "UltraLabel113"
        Me.UltraLabel113.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel113.TabIndex = 311
        Me.UltraLabel113.Text = "Receipt Statement:"
        '
        'chkSeparatePullReceipts
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 11.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkSeparatePullReceipts.Appearance = Appearance20
        Me.chkSeparatePullReceipts.BackColor = System.Drawing.Color.White
        Me.chkSeparatePullReceipts.Location = New System.Drawing.Point(344, 56)
        Me.chkSeparatePullReceipts.Name = "chkSeparatePullReceipts"
        Me.chkSeparatePullReceipts.Size = New System.Drawing.Size(224, 20)
        Me.chkSeparatePullReceipts.TabIndex = 13
        Me.chkSeparatePullReceipts.Text = "Separate Pull Receipts"
        '
        'chkResPickList
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkResPickList.Appearance = Appearance21
        Me.chkResPickList.BackColor = System.Drawing.Color.White
        Me.chkResPickList.Location = New System.Drawing.Point(344, 80)
        Me.chkResPickList.Name = "chkResPickList"
        Me.chkResPickList.Size = New System.Drawing.Size(256, 20)
        Me.chkResPickList.TabIndex = 14
        Me.chkResPickList.Text = "Resident Housing Picklist"
        '
        'chkResidentHousingSubtotals
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 11.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkResidentHousingSubtotals.Appearance = Appearance22
        Me.chkResidentHousingSubtotals.BackColor = System.Drawing.Color.White
        Me.chkResidentHousingSubtotals.Location = New System.Drawing.Point(344, 104)
        Me.chkResidentHousingSubtotals.Name = "chkResidentHousingSubtotals"
        Me.chkResidentHousingSubtotals.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentHousingSubtotals.TabIndex = 15
        Me.chkResidentHousingSubtotals.Text = "Resident Housing Totals"
        '
        'chkBulkProductList
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 11.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkBulkProductList.Appearance = Appearance23
        Me.chkBulkProductList.BackColor = System.Drawing.Color.White
        Me.chkBulkProductList.Location = New System.Drawing.Point(344, 128)
        Me.chkBulkProductList.Name = "chkBulkProductList"
        Me.chkBulkProductList.Size = New System.Drawing.Size(256, 24)
        Me.chkBulkProductList.TabIndex = 16
        Me.chkBulkProductList.Text = "Bulk Product List"
        '
        'chkBulkUnits
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 11.0!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkBulkUnits.Appearance = Appearance24
        Me.chkBulkUnits.BackColor = System.Drawing.Color.White
        Me.chkBulkUnits.Location = New System.Drawing.Point(344, 176)
        Me.chkBulkUnits.Name = "chkBulkUnits"
        Me.chkBulkUnits.Size = New System.Drawing.Size(152, 20)
        Me.chkBulkUnits.TabIndex = 18
        Me.chkBulkUnits.Text = "Use Piece Cost"
        '
        'chkProductInvoice
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 11.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkProductInvoice.Appearance = Appearance25
        Me.chkProductInvoice.BackColor = System.Drawing.Color.White
        Me.chkProductInvoice.Location = New System.Drawing.Point(64, 80)
        Me.chkProductInvoice.Name = "chkProductInvoice"
        Me.chkProductInvoice.Size = New System.Drawing.Size(176, 20)
        Me.chkProductInvoice.TabIndex = 1
        Me.chkProductInvoice.Text = "Product Invoice"
        '
        'txtInvoiceComment
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtInvoiceComment.Appearance = Appearance26
        Me.txtInvoiceComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtInvoiceComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvoiceComment.Location = New System.Drawing.Point(192, 360)
        Me.txtInvoiceComment.Name = "txtInvoiceComment"
        Me.txtInvoiceComment.Size = New System.Drawing.Size(336, 22)
        Me.txtInvoiceComment.TabIndex = 22
        Me.txtInvoiceComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance27.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel3.Appearance = Appearance27
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(64, 360)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel3.TabIndex = 332
        Me.UltraLabel3.Text = "Invoice Comment:"
        '
        'cmbReceiptSort
        '
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbReceiptSort.Appearance = Appearance28
        Me.cmbReceiptSort.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbReceiptSort.ButtonAppearance = Appearance29
        Me.cmbReceiptSort.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbReceiptSort.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReceiptSort.Location = New System.Drawing.Point(192, 336)
        Me.cmbReceiptSort.Name = "cmbReceiptSort"
        Me.cmbReceiptSort.Size = New System.Drawing.Size(168, 22)
        Me.cmbReceiptSort.TabIndex = 21
        Me.cmbReceiptSort.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance30.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel4.Appearance = Appearance30
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(64, 336)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel4.TabIndex = 334
        Me.UltraLabel4.Text = "Receipt Sort:"
        '
        'chkZeroItemReceiptPrinting
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 11.0!
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkZeroItemReceiptPrinting.Appearance = Appearance31
        Me.chkZeroItemReceiptPrinting.BackColor = System.Drawing.Color.White
        Me.chkZeroItemReceiptPrinting.Checked = True
        Me.chkZeroItemReceiptPrinting.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZeroItemReceiptPrinting.Location = New System.Drawing.Point(344, 224)
        Me.chkZeroItemReceiptPrinting.Name = "chkZeroItemReceiptPrinting"
        Me.chkZeroItemReceiptPrinting.Size = New System.Drawing.Size(208, 40)
        Me.chkZeroItemReceiptPrinting.TabIndex = 19
        Me.chkZeroItemReceiptPrinting.Text = "Print Zero Item Resident Receipts"
        '
        'chkSpanishName
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.FontData.Name = "Arial"
        Appearance32.FontData.SizeInPoints = 11.0!
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkSpanishName.Appearance = Appearance32
        Me.chkSpanishName.BackColor = System.Drawing.Color.White
        Me.chkSpanishName.Checked = True
        Me.chkSpanishName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSpanishName.Location = New System.Drawing.Point(344, 264)
        Me.chkSpanishName.Name = "chkSpanishName"
        Me.chkSpanishName.Size = New System.Drawing.Size(208, 32)
        Me.chkSpanishName.TabIndex = 20
        Me.chkSpanishName.Text = "Spanish Item Name on Resident Receipts"
        '
        'UltraLabel5
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance33.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.UltraLabel5.Appearance = Appearance33
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(64, 408)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel5.TabIndex = 338
        Me.UltraLabel5.Text = "Blind Rcpt Printer:"
        '
        'cmbBlindReceiptPrinter
        '
        Appearance34.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbBlindReceiptPrinter.Appearance = Appearance34
        Me.cmbBlindReceiptPrinter.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBlindReceiptPrinter.ButtonAppearance = Appearance35
        Me.cmbBlindReceiptPrinter.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBlindReceiptPrinter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBlindReceiptPrinter.Location = New System.Drawing.Point(192, 408)
        Me.cmbBlindReceiptPrinter.Name = "cmbBlindReceiptPrinter"
        Me.cmbBlindReceiptPrinter.Size = New System.Drawing.Size(336, 22)
        Me.cmbBlindReceiptPrinter.TabIndex = 24
        Me.cmbBlindReceiptPrinter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkBlindReceipts
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance36.FontData.BoldAsString = "True"
        Appearance36.FontData.Name = "Arial"
        Appearance36.FontData.SizeInPoints = 11.0!
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(64, 80, 100)
        Me.chkBlindReceipts.Appearance = Appearance36
        Me.chkBlindReceipts.BackColor = System.Drawing.Color.White
        Me.chkBlindReceipts.Location = New System.Drawing.Point(344, 152)
        Me.chkBlindReceipts.Name = "chkBlindReceipts"
        Me.chkBlindReceipts.Size = New System.Drawing.Size(256, 24)
        Me.chkBlindReceipts.TabIndex = 17
        Me.chkBlindReceipts.Text = "Blind Receipts"
        '
        'frmINVCustomerReceipts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(576, 522)
        Me.Controls.Add(Me.chkBlindReceipts)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmbBlindReceiptPrinter)
        Me.Controls.Add(Me.chkSpanishName)
        Me.Controls.Add(Me.chkZeroItemReceiptPrinting)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmbReceiptSort)
        Me.Controls.Add(Me.txtInvoiceComment)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.chkProductInvoice)
        Me.Controls.Add(Me.chkBulkUnits)
        Me.Controls.Add(Me.chkBulkProductList)
        Me.Controls.Add(Me.chkResidentHousingSubtotals)
        Me.Controls.Add(Me.chkResPickList)
        Me.Controls.Add(Me.chkSeparatePullReceipts)
        Me.Controls.Add(Me.txtAuthorizeStatement)
        Me.Controls.Add(Me.UltraLabel113)
        Me.Controls.Add(Me.chkOrderVerification)
        Me.Controls.Add(Me.nmReceiptCopies)
        Me.Controls.Add(Me.chkPullSheet)
        Me.Controls.Add(Me.chkBillofLading)
        Me.Controls.Add(Me.picResidentFilter)
        Me.Controls.Add(Me.chkResidentDetails)
        Me.Controls.Add(Me.chkResidentHousing)
        Me.Controls.Add(Me.chkGroupSales)
        Me.Controls.Add(Me.chkResidentReceipts)
        Me.Controls.Add(Me.chkInvoice)
        Me.Controls.Add(Me.chkProductList)
        Me.Controls.Add(Me.chkResidentList)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmINVCustomerReceipts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer Reports"
        CType(Me.chkOrderVerification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmReceiptCopies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPullSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBillofLading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentHousing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthorizeStatement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSeparatePullReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResPickList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentHousingSubtotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBulkProductList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBulkUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReceiptSort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkZeroItemReceiptPrinting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSpanishName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBlindReceiptPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBlindReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkOrderVerification As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmReceiptCopies As ucIntegerEdit
    Friend WithEvents chkPullSheet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBillofLading As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picResidentFilter As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkResidentDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentHousing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGroupSales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvoice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAuthorizeStatement As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel113 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSeparatePullReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResPickList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentHousingSubtotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBulkProductList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBulkUnits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductInvoice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtInvoiceComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbReceiptSort As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkZeroItemReceiptPrinting As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSpanishName As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBlindReceiptPrinter As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkBlindReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
