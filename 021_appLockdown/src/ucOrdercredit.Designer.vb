<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOrderCredit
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("InvoiceDetailList", -1)
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditInvoiceID")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SaleEntityID")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SubTotalAmount")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrderEntityID")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxAmount")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceDetailID")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineMessage")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRate")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayResidentPrice", -1, Nothing, 606814922, 3, 0)
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentPrice")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyCredited", -1, Nothing, 606814922, 5, 0)
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductOrderCode", -1, Nothing, 606814922, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorPrice")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRateMultiplier")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BalanceAfter")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyPendingCredit", -1, Nothing, 606814922, 6, 0)
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyOrdered")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductGroupID")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRatePercent")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyShipped", -1, Nothing, 606814922, 4, 0)
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TotalAmount")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateFinalized")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0)
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductDescription", 1, Nothing, 606814922, 1, 0)
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditReason", 2)
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditReasonDisplay", 3, Nothing, 606814922, 7, 0)
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RemoteEntityID", 4, Nothing, 606814922, 2, 0)
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 606814922)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim FinancialEntity1 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmbInvoices = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblOrderSelect = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTotal = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTaxes = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSubtotal = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOrderTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridTransactions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCreditEntireOrder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPriorCredit = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.lblShowCreditReasons = New Infragistics.Win.Misc.UltraLabel()
        Me.UcInmateStatus1 = New appLockdown.ucInmateStatus()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOrigTotal = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOrigTaxes = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOrigSubtotal = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.InvoiceDetails = New libLockdown.InvoiceDetailList()
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbInvoices
        '
        Appearance42.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInvoices.Appearance = Appearance42
        Me.cmbInvoices.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.SystemColors.Control
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInvoices.ButtonAppearance = Appearance43
        Me.cmbInvoices.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbInvoices.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInvoices.Location = New System.Drawing.Point(8, 56)
        Me.cmbInvoices.Name = "cmbInvoices"
        Me.cmbInvoices.Size = New System.Drawing.Size(168, 22)
        Me.cmbInvoices.TabIndex = 0
        Me.cmbInvoices.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblOrderSelect
        '
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.ForeColor = System.Drawing.Color.White
        Appearance41.TextHAlignAsString = "Center"
        Me.lblOrderSelect.Appearance = Appearance41
        Me.lblOrderSelect.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrderSelect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderSelect.Location = New System.Drawing.Point(8, 24)
        Me.lblOrderSelect.Name = "lblOrderSelect"
        Me.lblOrderSelect.Size = New System.Drawing.Size(168, 24)
        Me.lblOrderSelect.TabIndex = 222
        Me.lblOrderSelect.Text = "Order to Credit"
        '
        'UltraLabel12
        '
        Me.UltraLabel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.BorderColor = System.Drawing.Color.White
        Appearance13.ForeColor = System.Drawing.Color.White
        Me.UltraLabel12.Appearance = Appearance13
        Me.UltraLabel12.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel12.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel12.Location = New System.Drawing.Point(8, 528)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(170, 1)
        Me.UltraLabel12.TabIndex = 221
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.White
        Appearance17.TextHAlignAsString = "Right"
        Me.lblTotal.Appearance = Appearance17
        Me.lblTotal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(96, 536)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(80, 24)
        Me.lblTotal.TabIndex = 220
        Me.lblTotal.Text = "$ 0.00"
        '
        'lblTaxes
        '
        Me.lblTaxes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.ForeColor = System.Drawing.Color.White
        Appearance18.TextHAlignAsString = "Right"
        Me.lblTaxes.Appearance = Appearance18
        Me.lblTaxes.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTaxes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxes.Location = New System.Drawing.Point(96, 504)
        Me.lblTaxes.Name = "lblTaxes"
        Me.lblTaxes.Size = New System.Drawing.Size(80, 24)
        Me.lblTaxes.TabIndex = 219
        Me.lblTaxes.Text = "$ 0.00"
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.White
        Appearance12.TextHAlignAsString = "Right"
        Me.lblSubtotal.Appearance = Appearance12
        Me.lblSubtotal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSubtotal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtotal.Location = New System.Drawing.Point(96, 480)
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Size = New System.Drawing.Size(80, 24)
        Me.lblSubtotal.TabIndex = 218
        Me.lblSubtotal.Text = "$ 0.00"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance44.ForeColor = System.Drawing.Color.White
        Me.UltraLabel8.Appearance = Appearance44
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 536)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel8.TabIndex = 217
        Me.UltraLabel8.Text = "Total:"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.ForeColor = System.Drawing.Color.White
        Me.UltraLabel7.Appearance = Appearance40
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(8, 504)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel7.TabIndex = 216
        Me.UltraLabel7.Text = "Taxes:"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.ForeColor = System.Drawing.Color.White
        Me.UltraLabel6.Appearance = Appearance39
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 480)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel6.TabIndex = 215
        Me.UltraLabel6.Text = "Subtotal:"
        '
        'lblOrderTitle
        '
        Me.lblOrderTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance38.TextHAlignAsString = "Left"
        Me.lblOrderTitle.Appearance = Appearance38
        Me.lblOrderTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrderTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderTitle.Location = New System.Drawing.Point(224, 16)
        Me.lblOrderTitle.Name = "lblOrderTitle"
        Me.lblOrderTitle.Size = New System.Drawing.Size(376, 24)
        Me.lblOrderTitle.TabIndex = 214
        Me.lblOrderTitle.Text = "Enter the Credit Quantities"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance19.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance19.Image = My.Resources.Resources.help2_24
        Appearance19.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance19
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(464, 448)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 4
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
        Me.CmdClose.Location = New System.Drawing.Point(656, 448)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.Resources.check24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance2
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(264, 448)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance1
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(184, 600)
        Me.UltraLabel4.TabIndex = 212
        '
        'UltraLabel1
        '
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance45
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel1.TabIndex = 206
        '
        'gridTransactions
        '
        Me.gridTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTransactions.Cursor = System.Windows.Forms.Cursors.Default
        Appearance46.BackColor = System.Drawing.Color.White
        Me.gridTransactions.DisplayLayout.Appearance = Appearance46
        Me.gridTransactions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn45.Header.VisiblePosition = 0
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn4.CellAppearance = Appearance10
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn4.TabStop = False
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn5.CellAppearance = Appearance21
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn5.TabStop = False
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn1.CellAppearance = Appearance22
        UltraGridColumn1.Header.VisiblePosition = 4
        UltraGridColumn1.TabStop = False
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn7.CellAppearance = Appearance23
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridColumn7.TabStop = False
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn2.CellAppearance = Appearance7
        UltraGridColumn2.Header.VisiblePosition = 16
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.TabStop = False
        UltraGridColumn44.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance29.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn44.CellAppearance = Appearance29
        UltraGridColumn44.Header.VisiblePosition = 6
        UltraGridColumn44.TabStop = False
        UltraGridColumn37.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance26.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn37.CellAppearance = Appearance26
        UltraGridColumn37.Header.VisiblePosition = 7
        UltraGridColumn37.TabStop = False
        UltraGridColumn46.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn46.CellAppearance = Appearance5
        UltraGridColumn46.Header.VisiblePosition = 9
        UltraGridColumn46.Hidden = True
        UltraGridColumn46.TabStop = False
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn8.CellAppearance = Appearance4
        UltraGridColumn8.Header.VisiblePosition = 1
        UltraGridColumn8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn8.TabStop = False
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.TextHAlignAsString = "Right"
        UltraGridColumn6.CellAppearance = Appearance6
        UltraGridColumn6.Header.Caption = "Price"
        UltraGridColumn6.MaxWidth = 75
        UltraGridColumn6.MinWidth = 75
        UltraGridColumn6.TabStop = False
        UltraGridColumn6.Width = 75
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn33.CellAppearance = Appearance8
        UltraGridColumn33.Header.VisiblePosition = 12
        UltraGridColumn33.TabStop = False
        UltraGridColumn18.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.TextHAlignAsString = "Center"
        UltraGridColumn18.CellAppearance = Appearance9
        UltraGridColumn18.Format = "#;#;"""""
        UltraGridColumn18.Header.Caption = "Prior" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Credit"
        UltraGridColumn18.MaskInput = "#;#;"""""
        UltraGridColumn18.MaxWidth = 55
        UltraGridColumn18.MinWidth = 55
        UltraGridColumn18.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn18.TabStop = False
        UltraGridColumn18.Width = 55
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.TextHAlignAsString = "Right"
        UltraGridColumn3.CellAppearance = Appearance11
        UltraGridColumn3.Header.Caption = "Item"
        UltraGridColumn3.MaxWidth = 65
        UltraGridColumn3.MinWidth = 65
        UltraGridColumn3.TabStop = False
        UltraGridColumn3.Width = 65
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance35.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn19.CellAppearance = Appearance35
        UltraGridColumn19.Header.VisiblePosition = 8
        UltraGridColumn19.TabStop = False
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance99.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn15.CellAppearance = Appearance99
        UltraGridColumn15.Header.VisiblePosition = 27
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.TabStop = False
        UltraGridColumn14.Header.VisiblePosition = 15
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn13.CellAppearance = Appearance15
        UltraGridColumn13.Header.VisiblePosition = 17
        UltraGridColumn13.TabStop = False
        UltraGridColumn35.Header.VisiblePosition = 11
        Appearance31.TextHAlignAsString = "Center"
        UltraGridColumn38.CellAppearance = Appearance31
        UltraGridColumn38.Format = "#;#;"""""
        UltraGridColumn38.Header.Caption = "Credit"
        UltraGridColumn38.MaskInput = "nnnnnnnnn"
        UltraGridColumn38.MaxWidth = 40
        UltraGridColumn38.MinWidth = 40
        UltraGridColumn38.NullText = ""
        UltraGridColumn38.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn38.UseEditorMaskSettings = True
        UltraGridColumn40.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance32.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance32.TextHAlignAsString = "Center"
        UltraGridColumn40.CellAppearance = Appearance32
        UltraGridColumn40.Header.VisiblePosition = 23
        UltraGridColumn40.MaxWidth = 40
        UltraGridColumn40.MinWidth = 40
        UltraGridColumn40.TabStop = False
        UltraGridColumn40.Width = 40
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance33.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn9.CellAppearance = Appearance33
        UltraGridColumn9.Header.VisiblePosition = 20
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.TabStop = False
        UltraGridColumn9.Width = 151
        UltraGridColumn24.Header.VisiblePosition = 22
        UltraGridColumn16.Header.VisiblePosition = 21
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance34.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance34.TextHAlignAsString = "Center"
        UltraGridColumn17.CellAppearance = Appearance34
        UltraGridColumn17.Header.Caption = "Qty"
        UltraGridColumn17.MaxWidth = 40
        UltraGridColumn17.MinWidth = 40
        UltraGridColumn17.TabStop = False
        UltraGridColumn42.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance36.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn42.CellAppearance = Appearance36
        UltraGridColumn42.Header.VisiblePosition = 18
        UltraGridColumn42.TabStop = False
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance37.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn39.CellAppearance = Appearance37
        UltraGridColumn39.Header.VisiblePosition = 26
        UltraGridColumn39.TabStop = False
        UltraGridColumn41.Header.VisiblePosition = 25
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance30.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn10.CellAppearance = Appearance30
        UltraGridColumn10.Header.VisiblePosition = 28
        UltraGridColumn10.TabStop = False
        UltraGridColumn10.Width = 493
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance47.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn11.CellAppearance = Appearance47
        UltraGridColumn11.Header.Caption = "Description"
        UltraGridColumn11.TabStop = False
        UltraGridColumn11.Width = 174
        UltraGridColumn43.DataType = GetType(Integer)
        UltraGridColumn43.Header.Caption = "CreditReasons"
        UltraGridColumn43.Header.VisiblePosition = 30
        UltraGridColumn43.TabStop = False
        UltraGridColumn36.DataType = GetType(Integer)
        UltraGridColumn36.Header.Caption = "Reason"
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.MaxWidth = 150
        UltraGridColumn36.MinWidth = 150
        UltraGridColumn36.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        UltraGridColumn36.Width = 150
        UltraGridColumn47.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.TextHAlignAsString = "Center"
        UltraGridColumn47.CellAppearance = Appearance16
        UltraGridColumn47.Header.Caption = "Online" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "User ID"
        UltraGridColumn47.MaxWidth = 75
        UltraGridColumn47.MinWidth = 75
        UltraGridColumn47.TabStop = False
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn45, UltraGridColumn4, UltraGridColumn5, UltraGridColumn1, UltraGridColumn7, UltraGridColumn2, UltraGridColumn44, UltraGridColumn37, UltraGridColumn46, UltraGridColumn8, UltraGridColumn6, UltraGridColumn33, UltraGridColumn18, UltraGridColumn3, UltraGridColumn19, UltraGridColumn15, UltraGridColumn14, UltraGridColumn13, UltraGridColumn35, UltraGridColumn38, UltraGridColumn40, UltraGridColumn9, UltraGridColumn24, UltraGridColumn16, UltraGridColumn17, UltraGridColumn42, UltraGridColumn39, UltraGridColumn41, UltraGridColumn10, UltraGridColumn11, UltraGridColumn43, UltraGridColumn36, UltraGridColumn47})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Order"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridTransactions.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridTransactions.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridTransactions.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridTransactions.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.gridTransactions.DisplayLayout.Override.CardAreaAppearance = Appearance14
        Me.gridTransactions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridTransactions.DisplayLayout.Override.CellPadding = 3
        Me.gridTransactions.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 10.0!
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance25.TextHAlignAsString = "Center"
        Me.gridTransactions.DisplayLayout.Override.HeaderAppearance = Appearance25
        Me.gridTransactions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance20.BorderColor = System.Drawing.Color.LightGray
        Appearance20.TextVAlignAsString = "Middle"
        Me.gridTransactions.DisplayLayout.Override.RowAppearance = Appearance20
        Me.gridTransactions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance28.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance28.BorderColor = System.Drawing.Color.Black
        Appearance28.ForeColor = System.Drawing.Color.Black
        Me.gridTransactions.DisplayLayout.Override.SelectedRowAppearance = Appearance28
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance54
        Me.gridTransactions.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridTransactions.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridTransactions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridTransactions.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTransactions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        Me.gridTransactions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTransactions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTransactions.Location = New System.Drawing.Point(224, 56)
        Me.gridTransactions.Name = "gridTransactions"
        Me.gridTransactions.Size = New System.Drawing.Size(560, 320)
        Me.gridTransactions.TabIndex = 1
        Me.gridTransactions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance95.BackColor = System.Drawing.Color.White
        Appearance95.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance95.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance95.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance95.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance95
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(224, 392)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(64, 32)
        Me.UltraLabel3.TabIndex = 244
        Me.UltraLabel3.Text = "Notes:"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance101.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance101
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(288, 384)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(496, 48)
        Me.txtComment.TabIndex = 2
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCreditEntireOrder
        '
        Me.lblCreditEntireOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance27.TextHAlignAsString = "Center"
        Appearance27.TextVAlignAsString = "Middle"
        Me.lblCreditEntireOrder.Appearance = Appearance27
        Me.lblCreditEntireOrder.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance115.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCreditEntireOrder.HotTrackAppearance = Appearance115
        Me.lblCreditEntireOrder.Location = New System.Drawing.Point(672, 32)
        Me.lblCreditEntireOrder.Name = "lblCreditEntireOrder"
        Me.lblCreditEntireOrder.Size = New System.Drawing.Size(112, 24)
        Me.lblCreditEntireOrder.TabIndex = 245
        Me.lblCreditEntireOrder.Text = "Credit Entire Order"
        Me.lblCreditEntireOrder.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblPriorCredit
        '
        Appearance92.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance92.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance92.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance92.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance92.ForeColor = System.Drawing.Color.White
        Appearance92.TextHAlignAsString = "Right"
        Me.lblPriorCredit.Appearance = Appearance92
        Me.lblPriorCredit.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPriorCredit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriorCredit.Location = New System.Drawing.Point(72, 248)
        Me.lblPriorCredit.Name = "lblPriorCredit"
        Me.lblPriorCredit.Size = New System.Drawing.Size(104, 24)
        Me.lblPriorCredit.TabIndex = 247
        Me.lblPriorCredit.Text = "$ 0.00"
        '
        'UltraLabel5
        '
        Appearance94.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance94.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance94.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance94.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance94.ForeColor = System.Drawing.Color.White
        Me.UltraLabel5.Appearance = Appearance94
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 248)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(96, 24)
        Me.UltraLabel5.TabIndex = 246
        Me.UltraLabel5.Text = "Prior Credit:"
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lblShowCreditReasons)
        Me.Fill_Panel.Controls.Add(Me.UcInmateStatus1)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel9)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel10)
        Me.Fill_Panel.Controls.Add(Me.lblOrigTotal)
        Me.Fill_Panel.Controls.Add(Me.lblOrigTaxes)
        Me.Fill_Panel.Controls.Add(Me.lblOrigSubtotal)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel15)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel16)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel17)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.lblPriorCredit)
        Me.Fill_Panel.Controls.Add(Me.lblCreditEntireOrder)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.txtComment)
        Me.Fill_Panel.Controls.Add(Me.gridTransactions)
        Me.Fill_Panel.Controls.Add(Me.cmbInvoices)
        Me.Fill_Panel.Controls.Add(Me.lblOrderSelect)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel12)
        Me.Fill_Panel.Controls.Add(Me.lblTotal)
        Me.Fill_Panel.Controls.Add(Me.lblTaxes)
        Me.Fill_Panel.Controls.Add(Me.lblSubtotal)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.Fill_Panel.Controls.Add(Me.lblOrderTitle)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdSave)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(800, 600)
        Me.Fill_Panel.TabIndex = 248
        '
        'lblShowCreditReasons
        '
        Me.lblShowCreditReasons.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance88.BackColor = System.Drawing.Color.White
        Appearance88.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance88.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance88.TextHAlignAsString = "Center"
        Appearance88.TextVAlignAsString = "Middle"
        Me.lblShowCreditReasons.Appearance = Appearance88
        Me.lblShowCreditReasons.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblShowCreditReasons.HotTrackAppearance = Appearance89
        Me.lblShowCreditReasons.Location = New System.Drawing.Point(576, 32)
        Me.lblShowCreditReasons.Name = "lblShowCreditReasons"
        Me.lblShowCreditReasons.Size = New System.Drawing.Size(88, 24)
        Me.lblShowCreditReasons.TabIndex = 258
        Me.lblShowCreditReasons.Text = "Show Reasons"
        Me.lblShowCreditReasons.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UcInmateStatus1
        '
        Me.UcInmateStatus1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcInmateStatus1.DisplayLocation = True
        Me.UcInmateStatus1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FinancialEntity1.AllowedUserId = 0
        FinancialEntity1.AllowMedSavingsBillCollect = False
        FinancialEntity1.AllowNegativeBalance = False
        FinancialEntity1.AllowNegativeCashDisbursements = False
        FinancialEntity1.AssignedUserID = 0
        FinancialEntity1.AutoTransactionDebtWriteOff = False
        FinancialEntity1.AvgBalancePayrollCollection = False
        FinancialEntity1.BillingCode = ""
        FinancialEntity1.Birthday = New Date(1800, 1, 1, 0, 0, 0, 0)
        FinancialEntity1.BookInDate = New Date(2017, 10, 3, 13, 36, 22, 438)
        FinancialEntity1.BookingID = "0"
        FinancialEntity1.CashOnlySales = False
        FinancialEntity1.CheckPayTo = ""
        FinancialEntity1.CollectInitialPercentBill = False
        FinancialEntity1.CollectionThresholdAmount = 0
        FinancialEntity1.CollectOnlyWhileClosed = False
        FinancialEntity1.CollectOnRelease = True
        FinancialEntity1.CollectPercent = 100
        FinancialEntity1.CollectPercentInitial = 100
        FinancialEntity1.CollectPriority = 1
        FinancialEntity1.CollectSalesTax = False
        FinancialEntity1.Comment = ""
        FinancialEntity1.CustomerID = 0
        FinancialEntity1.DateClosed = New Date(2017, 10, 3, 13, 36, 22, 431)
        FinancialEntity1.DateOpened = New Date(2017, 10, 3, 13, 36, 22, 431)
        FinancialEntity1.DBSaveReload = True
        FinancialEntity1.DebtWriteOffDays = 0
        FinancialEntity1.District = ""
        FinancialEntity1.DOCNumber = ""
        FinancialEntity1.DriversLicense = ""
        FinancialEntity1.EMType = ""
        FinancialEntity1.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Unspecified
        FinancialEntity1.EthnicCode = libLockdown.FinancialEntity.EthnicGroupEnum.Unspecified
        FinancialEntity1.EthnicCodeInt = 0
        FinancialEntity1.FederalID = ""
        FinancialEntity1.FirstName = ""
        FinancialEntity1.Gender = "M"
        FinancialEntity1.GUIDRef = New System.Guid("643ffded-ad6d-44d7-b2e7-75877c896039")
        FinancialEntity1.HeldForAgency = ""
        FinancialEntity1.IgnoreNSFCheckDisburse = False
        FinancialEntity1.IndividualBondSweepChecks = False
        FinancialEntity1.InitialCollectionAvgDays = 1
        FinancialEntity1.InventoryID = 0
        FinancialEntity1.IsActive = True
        FinancialEntity1.IsBondFund = False
        FinancialEntity1.IsLANDAVELActive = False
        FinancialEntity1.Jurisdiction = ""
        FinancialEntity1.LastName = ""
        FinancialEntity1.Location1 = ""
        FinancialEntity1.Location2 = ""
        FinancialEntity1.Location3 = ""
        FinancialEntity1.Location4 = ""
        FinancialEntity1.MergeEntityID = CType(0, Long)
        FinancialEntity1.MiddleName = ""
        FinancialEntity1.MinDiscretionaryBalance = 0
        FinancialEntity1.MinimumShippingBalance = CType(0, Long)
        FinancialEntity1.Name = ""
        FinancialEntity1.NegativePIN = 0
        FinancialEntity1.OldDebtWriteOffEnabled = True
        FinancialEntity1.OPUSID = ""
        FinancialEntity1.PayrollCollectionPercent = 100
        FinancialEntity1.PerDiemCustomerID = 0
        FinancialEntity1.PhoneOrderID = ""
        FinancialEntity1.PhonePassword = 0
        FinancialEntity1.PhotoFile = ""
        FinancialEntity1.PrimaryBankAccountID = 0
        FinancialEntity1.PrimarySavingsBankAccountID = 0
        FinancialEntity1.PrivilegeLevel = CType(5, Long)
        FinancialEntity1.Race = ""
        FinancialEntity1.ReleaseDisposition = ""
        FinancialEntity1.ResidentIDString = "0"
        FinancialEntity1.ResidentSubGroup = libLockdown.FinancialEntity.ResidentSubGroups.None
        FinancialEntity1.SalesTaxInPrice = False
        FinancialEntity1.SalesTaxPercent = 0R
        FinancialEntity1.SalesTaxRate = 0
        FinancialEntity1.SavingsEnabled = False
        FinancialEntity1.ScheduledReleaseDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        FinancialEntity1.SocialSecurityID = ""
        FinancialEntity1.SurName = ""
        FinancialEntity1.Tax2CollectionFundID = 0
        FinancialEntity1.Tax3CollectionFundID = 0
        FinancialEntity1.Tax4CollectionFundID = 0
        FinancialEntity1.TaxCollectionFundID = 0
        FinancialEntity1.WriteOffReleaseDebt = False
        Me.UcInmateStatus1.Inmate = FinancialEntity1
        Me.UcInmateStatus1.Location = New System.Drawing.Point(184, 504)
        Me.UcInmateStatus1.Name = "UcInmateStatus1"
        Me.UcInmateStatus1.Size = New System.Drawing.Size(616, 96)
        Me.UcInmateStatus1.TabIndex = 257
        '
        'UltraLabel9
        '
        Appearance98.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance98.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance98.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance98.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance98.ForeColor = System.Drawing.Color.White
        Appearance98.TextHAlignAsString = "Center"
        Me.UltraLabel9.Appearance = Appearance98
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 112)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel9.TabIndex = 256
        Me.UltraLabel9.Text = "Original Order"
        '
        'UltraLabel10
        '
        Appearance103.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance103.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance103.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance103.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance103.BorderColor = System.Drawing.Color.White
        Appearance103.ForeColor = System.Drawing.Color.White
        Me.UltraLabel10.Appearance = Appearance103
        Me.UltraLabel10.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel10.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel10.Location = New System.Drawing.Point(8, 192)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(170, 1)
        Me.UltraLabel10.TabIndex = 255
        '
        'lblOrigTotal
        '
        Appearance109.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance109.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance109.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance109.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance109.ForeColor = System.Drawing.Color.White
        Appearance109.TextHAlignAsString = "Right"
        Me.lblOrigTotal.Appearance = Appearance109
        Me.lblOrigTotal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrigTotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigTotal.Location = New System.Drawing.Point(96, 200)
        Me.lblOrigTotal.Name = "lblOrigTotal"
        Me.lblOrigTotal.Size = New System.Drawing.Size(80, 24)
        Me.lblOrigTotal.TabIndex = 254
        Me.lblOrigTotal.Text = "$ 0.00"
        '
        'lblOrigTaxes
        '
        Appearance110.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance110.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance110.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance110.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance110.ForeColor = System.Drawing.Color.White
        Appearance110.TextHAlignAsString = "Right"
        Me.lblOrigTaxes.Appearance = Appearance110
        Me.lblOrigTaxes.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrigTaxes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigTaxes.Location = New System.Drawing.Point(96, 168)
        Me.lblOrigTaxes.Name = "lblOrigTaxes"
        Me.lblOrigTaxes.Size = New System.Drawing.Size(80, 24)
        Me.lblOrigTaxes.TabIndex = 253
        Me.lblOrigTaxes.Text = "$ 0.00"
        '
        'lblOrigSubtotal
        '
        Appearance111.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance111.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance111.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance111.ForeColor = System.Drawing.Color.White
        Appearance111.TextHAlignAsString = "Right"
        Me.lblOrigSubtotal.Appearance = Appearance111
        Me.lblOrigSubtotal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrigSubtotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigSubtotal.Location = New System.Drawing.Point(96, 144)
        Me.lblOrigSubtotal.Name = "lblOrigSubtotal"
        Me.lblOrigSubtotal.Size = New System.Drawing.Size(80, 24)
        Me.lblOrigSubtotal.TabIndex = 252
        Me.lblOrigSubtotal.Text = "$ 0.00"
        '
        'UltraLabel15
        '
        Appearance112.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance112.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance112.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance112.ForeColor = System.Drawing.Color.White
        Me.UltraLabel15.Appearance = Appearance112
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(8, 200)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel15.TabIndex = 251
        Me.UltraLabel15.Text = "Total:"
        '
        'UltraLabel16
        '
        Appearance113.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance113.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance113.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance113.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance113.ForeColor = System.Drawing.Color.White
        Me.UltraLabel16.Appearance = Appearance113
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(8, 168)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel16.TabIndex = 250
        Me.UltraLabel16.Text = "Taxes:"
        '
        'UltraLabel17
        '
        Appearance114.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance114.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance114.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance114.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance114.ForeColor = System.Drawing.Color.White
        Me.UltraLabel17.Appearance = Appearance114
        Me.UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel17.Location = New System.Drawing.Point(8, 144)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel17.TabIndex = 249
        Me.UltraLabel17.Text = "Subtotal:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance96.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance96.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance96.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance96.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance96.ForeColor = System.Drawing.Color.White
        Appearance96.TextHAlignAsString = "Center"
        Me.UltraLabel2.Appearance = Appearance96
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 448)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel2.TabIndex = 248
        Me.UltraLabel2.Text = "This Credit"
        '
        'InvoiceDetails
        '
        Me.InvoiceDetails.DBSaveReload = True
        Me.InvoiceDetails.InvoiceID = CType(0, Long)
        Me.InvoiceDetails.RestrictionCheck = Nothing
        '
        'ucOrderCredit
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucOrderCredit"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmbInvoices As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblOrderSelect As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTaxes As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSubtotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOrderTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridTransactions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCreditEntireOrder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPriorCredit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcInmateStatus1 As appLockdown.ucInmateStatus
    Friend WithEvents lblOrigTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOrigTaxes As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOrigSubtotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InvoiceDetails As libLockdown.InvoiceDetailList
    Friend WithEvents lblShowCreditReasons As Infragistics.Win.Misc.UltraLabel
End Class
