Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Partial Class ucMainStatus
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucMainStatus))
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picBackground = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.linkInventory = New System.Windows.Forms.LinkLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.linkPayInvoice = New System.Windows.Forms.LinkLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.linkOrder = New System.Windows.Forms.LinkLabel()
        Me.lblProcessOrders = New Infragistics.Win.Misc.UltraLabel()
        Me.linkCheckbook = New System.Windows.Forms.LinkLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.linkCashDrawer = New System.Windows.Forms.LinkLabel()
        Me.lblCashDrawer = New Infragistics.Win.Misc.UltraLabel()
        Me.timStatus = New System.Windows.Forms.Timer(Me.components)
        Me.picWatermark = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblStatusCenter1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStatusCenter2 = New Infragistics.Win.Misc.UltraLabel()
        Me.picTraining = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblTrainingLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTrainingBox = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.lblCashDrawerAlert = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkPendingExportsDetails = New System.Windows.Forms.LinkLabel()
        Me.lnkPendingExportsClear = New System.Windows.Forms.LinkLabel()
        Me.lblPendingExportsFailure = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkOldPreBookingsClear = New System.Windows.Forms.LinkLabel()
        Me.lnkOldPreBookingDetails = New System.Windows.Forms.LinkLabel()
        Me.lblOldPreBookings = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkLANDAVELResidentReleaseClear = New System.Windows.Forms.LinkLabel()
        Me.lnkLANDAVELResidentReleaseDetails = New System.Windows.Forms.LinkLabel()
        Me.lblLANDAVELResidentReleaseProblem = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkDebitRefundFailureDetails = New System.Windows.Forms.LinkLabel()
        Me.lnkDebitRefundFailureClear = New System.Windows.Forms.LinkLabel()
        Me.lblDebitRefundFailure = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkSELROLORMissingRestrictionsClear = New System.Windows.Forms.LinkLabel()
        Me.lnkSELROLORMissingRestrictionsDetails = New System.Windows.Forms.LinkLabel()
        Me.lblSELROLORMissingRestrictions = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkConflictedRestrictionsClear = New System.Windows.Forms.LinkLabel()
        Me.lnkConflictedRestrictionsDetails = New System.Windows.Forms.LinkLabel()
        Me.lblConflictedRestrictions = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCollectCommissaryPostingErrorClear = New System.Windows.Forms.LinkLabel()
        Me.lblCollectCommissaryPostingErrorDetails = New System.Windows.Forms.LinkLabel()
        Me.lblCollectCommissaryPostingError = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkInventoryImportClear = New System.Windows.Forms.LinkLabel()
        Me.lnkInventoryImportDetails = New System.Windows.Forms.LinkLabel()
        Me.lblInventoryImportProblem = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkACHImportClear = New System.Windows.Forms.LinkLabel()
        Me.lnkACHImportDetails = New System.Windows.Forms.LinkLabel()
        Me.lblACHImportProblem = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCashDrawerError = New Infragistics.Win.Misc.UltraLabel()
        Me.linkWorkReleaseDrawer = New System.Windows.Forms.LinkLabel()
        Me.lblWorkReleaseCashDrawer = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkBondingInterfaceClear = New System.Windows.Forms.LinkLabel()
        Me.lnkBondingInterfaceDetails = New System.Windows.Forms.LinkLabel()
        Me.lblBondingInterfaceError = New Infragistics.Win.Misc.UltraLabel()
        Me.linkBondingDrawer = New System.Windows.Forms.LinkLabel()
        Me.lblBondingCashDrawer = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCommissaryErrorClear = New System.Windows.Forms.LinkLabel()
        Me.lblCommissaryErrorDetails = New System.Windows.Forms.LinkLabel()
        Me.lblCommissaryError = New Infragistics.Win.Misc.UltraLabel()
        Me.linkSavingsCashDrawer = New System.Windows.Forms.LinkLabel()
        Me.lblSavingsCashDrawer = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkSettlements = New System.Windows.Forms.LinkLabel()
        Me.lblSettlements = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkChangeFacility = New System.Windows.Forms.LinkLabel()
        Me.linkBackupNow = New System.Windows.Forms.LinkLabel()
        Me.lblBankAccountError = New Infragistics.Win.Misc.UltraLabel()
        Me.lblServerDateMismatch = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkProcessOrders = New System.Windows.Forms.LinkLabel()
        Me.lblRemoveFromList = New System.Windows.Forms.LinkLabel()
        Me.cmbBondOuts = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblBondOuts = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBackupProblem = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkProcessHandheldOrders = New System.Windows.Forms.LinkLabel()
        Me.lblProcessHandheldOrders = New Infragistics.Win.Misc.UltraLabel()
        Me.lblImportResidents = New Infragistics.Win.Misc.UltraLabel()
        Me.linkCloseInvoices = New System.Windows.Forms.LinkLabel()
        Me.lblCloseInvoices = New Infragistics.Win.Misc.UltraLabel()
        Me.lblContactAdmin = New Infragistics.Win.Misc.UltraLabel()
        Me.timMinuteStatus = New System.Windows.Forms.Timer(Me.components)
        Me.lblCaldenexWRAutofillIssues = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkWRAutoTopOffDetails = New System.Windows.Forms.LinkLabel()
        Me.lnkClearWRCardTopOffIssues = New System.Windows.Forms.LinkLabel()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.cmbBondOuts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(702, 648)
        Me.Label1.TabIndex = 0
        '
        'picBackground
        '
        Me.picBackground.BorderShadowColor = System.Drawing.Color.Empty
        Me.picBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picBackground.Location = New System.Drawing.Point(0, 0)
        Me.picBackground.MaintainAspectRatio = False
        Me.picBackground.Name = "picBackground"
        Me.picBackground.ScaleImage = Infragistics.Win.ScaleImage.Always
        Me.picBackground.Size = New System.Drawing.Size(702, 648)
        Me.picBackground.TabIndex = 28
        '
        'linkInventory
        '
        Me.linkInventory.BackColor = System.Drawing.Color.GhostWhite
        Me.linkInventory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkInventory.Location = New System.Drawing.Point(472, 394)
        Me.linkInventory.Name = "linkInventory"
        Me.linkInventory.Size = New System.Drawing.Size(112, 23)
        Me.linkInventory.TabIndex = 41
        Me.linkInventory.TabStop = True
        Me.linkInventory.Text = "Order it now?"
        Me.linkInventory.Visible = False
        '
        'UltraLabel6
        '
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance1
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(48, 410)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(408, 24)
        Me.UltraLabel6.TabIndex = 40
        Me.UltraLabel6.Text = "You have inventory that is running low."
        Me.UltraLabel6.Visible = False
        '
        'linkPayInvoice
        '
        Me.linkPayInvoice.BackColor = System.Drawing.Color.GhostWhite
        Me.linkPayInvoice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkPayInvoice.Location = New System.Drawing.Point(472, 357)
        Me.linkPayInvoice.Name = "linkPayInvoice"
        Me.linkPayInvoice.Size = New System.Drawing.Size(112, 23)
        Me.linkPayInvoice.TabIndex = 39
        Me.linkPayInvoice.TabStop = True
        Me.linkPayInvoice.Text = "Pay them now?"
        Me.linkPayInvoice.Visible = False
        '
        'UltraLabel5
        '
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel5.Appearance = Appearance5
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(48, 394)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(408, 24)
        Me.UltraLabel5.TabIndex = 38
        Me.UltraLabel5.Text = "You have invoices that need to be paid."
        Me.UltraLabel5.Visible = False
        '
        'linkOrder
        '
        Me.linkOrder.BackColor = System.Drawing.Color.GhostWhite
        Me.linkOrder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkOrder.Location = New System.Drawing.Point(472, 304)
        Me.linkOrder.Name = "linkOrder"
        Me.linkOrder.Size = New System.Drawing.Size(112, 23)
        Me.linkOrder.TabIndex = 37
        Me.linkOrder.TabStop = True
        Me.linkOrder.Text = "Prepare it now?"
        Me.linkOrder.Visible = False
        '
        'lblProcessOrders
        '
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.lblProcessOrders.Appearance = Appearance4
        Me.lblProcessOrders.BackColorInternal = System.Drawing.Color.White
        Me.lblProcessOrders.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessOrders.Location = New System.Drawing.Point(48, 317)
        Me.lblProcessOrders.Name = "lblProcessOrders"
        Me.lblProcessOrders.Size = New System.Drawing.Size(408, 24)
        Me.lblProcessOrders.TabIndex = 36
        Me.lblProcessOrders.Text = "Your commissary order is due today."
        Me.lblProcessOrders.Visible = False
        '
        'linkCheckbook
        '
        Me.linkCheckbook.BackColor = System.Drawing.Color.White
        Me.linkCheckbook.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkCheckbook.Location = New System.Drawing.Point(472, 277)
        Me.linkCheckbook.Name = "linkCheckbook"
        Me.linkCheckbook.Size = New System.Drawing.Size(112, 23)
        Me.linkCheckbook.TabIndex = 35
        Me.linkCheckbook.TabStop = True
        Me.linkCheckbook.Text = "Reconcile it now?"
        Me.linkCheckbook.Visible = False
        '
        'UltraLabel3
        '
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance2
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(48, 277)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(408, 24)
        Me.UltraLabel3.TabIndex = 34
        Me.UltraLabel3.Text = "The checkbook hasn't been reconciled for November."
        Me.UltraLabel3.Visible = False
        '
        'linkCashDrawer
        '
        Me.linkCashDrawer.BackColor = System.Drawing.Color.White
        Me.linkCashDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkCashDrawer.Location = New System.Drawing.Point(568, 72)
        Me.linkCashDrawer.Name = "linkCashDrawer"
        Me.linkCashDrawer.Size = New System.Drawing.Size(104, 16)
        Me.linkCashDrawer.TabIndex = 33
        Me.linkCashDrawer.TabStop = True
        Me.linkCashDrawer.Text = "Count it now?"
        Me.linkCashDrawer.Visible = False
        '
        'lblCashDrawer
        '
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.lblCashDrawer.Appearance = Appearance3
        Me.lblCashDrawer.BackColorInternal = System.Drawing.Color.White
        Me.lblCashDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashDrawer.Location = New System.Drawing.Point(48, 72)
        Me.lblCashDrawer.Name = "lblCashDrawer"
        Me.lblCashDrawer.Size = New System.Drawing.Size(475, 16)
        Me.lblCashDrawer.TabIndex = 32
        Me.lblCashDrawer.Text = "You have $216.23 in the cash drawer that hasn't been counted."
        Me.lblCashDrawer.Visible = False
        '
        'timStatus
        '
        Me.timStatus.Enabled = True
        Me.timStatus.Interval = 10000
        '
        'picWatermark
        '
        Me.picWatermark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.AlphaLevel = CType(90, Short)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.picWatermark.Appearance = Appearance7
        Me.picWatermark.BorderShadowColor = System.Drawing.Color.Empty
        Me.picWatermark.Image = CType(resources.GetObject("picWatermark.Image"), Object)
        Me.picWatermark.Location = New System.Drawing.Point(494, 440)
        Me.picWatermark.Name = "picWatermark"
        Me.picWatermark.ScaleImage = Infragistics.Win.ScaleImage.OnlyWhenNeeded
        Me.picWatermark.Size = New System.Drawing.Size(208, 208)
        Me.picWatermark.TabIndex = 44
        Me.picWatermark.Visible = False
        '
        'lblStatusCenter1
        '
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.lblStatusCenter1.Appearance = Appearance14
        Me.lblStatusCenter1.BackColorInternal = System.Drawing.Color.White
        Me.lblStatusCenter1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusCenter1.Location = New System.Drawing.Point(48, 16)
        Me.lblStatusCenter1.Name = "lblStatusCenter1"
        Me.lblStatusCenter1.Size = New System.Drawing.Size(472, 32)
        Me.lblStatusCenter1.TabIndex = 45
        Me.lblStatusCenter1.Text = "Lockdown Status Center"
        Me.lblStatusCenter1.Visible = False
        '
        'lblStatusCenter2
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.Silver
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.lblStatusCenter2.Appearance = Appearance13
        Me.lblStatusCenter2.BackColorInternal = System.Drawing.Color.White
        Me.lblStatusCenter2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusCenter2.Location = New System.Drawing.Point(16, 48)
        Me.lblStatusCenter2.Name = "lblStatusCenter2"
        Me.lblStatusCenter2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblStatusCenter2.Size = New System.Drawing.Size(456, 2)
        Me.lblStatusCenter2.TabIndex = 46
        Me.lblStatusCenter2.Visible = False
        '
        'picTraining
        '
        Me.picTraining.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTraining.BorderShadowColor = System.Drawing.Color.Empty
        Me.picTraining.Image = CType(resources.GetObject("picTraining.Image"), Object)
        Me.picTraining.Location = New System.Drawing.Point(566, 24)
        Me.picTraining.Name = "picTraining"
        Me.picTraining.Size = New System.Drawing.Size(23, 23)
        Me.picTraining.TabIndex = 253
        Me.picTraining.Visible = False
        '
        'lblTrainingLabel
        '
        Me.lblTrainingLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.TextHAlignAsString = "Left"
        Me.lblTrainingLabel.Appearance = Appearance6
        Me.lblTrainingLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTrainingLabel.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrainingLabel.Location = New System.Drawing.Point(590, 24)
        Me.lblTrainingLabel.Name = "lblTrainingLabel"
        Me.lblTrainingLabel.Size = New System.Drawing.Size(88, 24)
        Me.lblTrainingLabel.TabIndex = 252
        Me.lblTrainingLabel.Text = "Training"
        Me.lblTrainingLabel.Visible = False
        '
        'lblTrainingBox
        '
        Me.lblTrainingBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.SlateGray
        Me.lblTrainingBox.Appearance = Appearance10
        Me.lblTrainingBox.BackColorInternal = System.Drawing.Color.White
        Me.lblTrainingBox.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblTrainingBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrainingBox.Location = New System.Drawing.Point(558, 16)
        Me.lblTrainingBox.Name = "lblTrainingBox"
        Me.lblTrainingBox.Size = New System.Drawing.Size(128, 40)
        Me.lblTrainingBox.TabIndex = 254
        Me.lblTrainingBox.Visible = False
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lnkClearWRCardTopOffIssues)
        Me.Fill_Panel.Controls.Add(Me.lnkWRAutoTopOffDetails)
        Me.Fill_Panel.Controls.Add(Me.lblCaldenexWRAutofillIssues)
        Me.Fill_Panel.Controls.Add(Me.lblCashDrawerAlert)
        Me.Fill_Panel.Controls.Add(Me.lnkPendingExportsDetails)
        Me.Fill_Panel.Controls.Add(Me.lnkPendingExportsClear)
        Me.Fill_Panel.Controls.Add(Me.lblPendingExportsFailure)
        Me.Fill_Panel.Controls.Add(Me.lnkOldPreBookingsClear)
        Me.Fill_Panel.Controls.Add(Me.lnkOldPreBookingDetails)
        Me.Fill_Panel.Controls.Add(Me.lblOldPreBookings)
        Me.Fill_Panel.Controls.Add(Me.lnkLANDAVELResidentReleaseClear)
        Me.Fill_Panel.Controls.Add(Me.lnkLANDAVELResidentReleaseDetails)
        Me.Fill_Panel.Controls.Add(Me.lblLANDAVELResidentReleaseProblem)
        Me.Fill_Panel.Controls.Add(Me.lnkDebitRefundFailureDetails)
        Me.Fill_Panel.Controls.Add(Me.lnkDebitRefundFailureClear)
        Me.Fill_Panel.Controls.Add(Me.lblDebitRefundFailure)
        Me.Fill_Panel.Controls.Add(Me.lnkSELROLORMissingRestrictionsClear)
        Me.Fill_Panel.Controls.Add(Me.lnkSELROLORMissingRestrictionsDetails)
        Me.Fill_Panel.Controls.Add(Me.lblSELROLORMissingRestrictions)
        Me.Fill_Panel.Controls.Add(Me.lnkConflictedRestrictionsClear)
        Me.Fill_Panel.Controls.Add(Me.lnkConflictedRestrictionsDetails)
        Me.Fill_Panel.Controls.Add(Me.lblConflictedRestrictions)
        Me.Fill_Panel.Controls.Add(Me.lblCollectCommissaryPostingErrorClear)
        Me.Fill_Panel.Controls.Add(Me.lblCollectCommissaryPostingErrorDetails)
        Me.Fill_Panel.Controls.Add(Me.lblCollectCommissaryPostingError)
        Me.Fill_Panel.Controls.Add(Me.lnkInventoryImportClear)
        Me.Fill_Panel.Controls.Add(Me.lnkInventoryImportDetails)
        Me.Fill_Panel.Controls.Add(Me.lblInventoryImportProblem)
        Me.Fill_Panel.Controls.Add(Me.lnkACHImportClear)
        Me.Fill_Panel.Controls.Add(Me.lnkACHImportDetails)
        Me.Fill_Panel.Controls.Add(Me.lblACHImportProblem)
        Me.Fill_Panel.Controls.Add(Me.lblCashDrawerError)
        Me.Fill_Panel.Controls.Add(Me.linkWorkReleaseDrawer)
        Me.Fill_Panel.Controls.Add(Me.lblWorkReleaseCashDrawer)
        Me.Fill_Panel.Controls.Add(Me.lnkBondingInterfaceClear)
        Me.Fill_Panel.Controls.Add(Me.lnkBondingInterfaceDetails)
        Me.Fill_Panel.Controls.Add(Me.lblBondingInterfaceError)
        Me.Fill_Panel.Controls.Add(Me.linkBondingDrawer)
        Me.Fill_Panel.Controls.Add(Me.lblBondingCashDrawer)
        Me.Fill_Panel.Controls.Add(Me.lblCommissaryErrorClear)
        Me.Fill_Panel.Controls.Add(Me.lblCommissaryErrorDetails)
        Me.Fill_Panel.Controls.Add(Me.lblCommissaryError)
        Me.Fill_Panel.Controls.Add(Me.linkSavingsCashDrawer)
        Me.Fill_Panel.Controls.Add(Me.lblSavingsCashDrawer)
        Me.Fill_Panel.Controls.Add(Me.lnkSettlements)
        Me.Fill_Panel.Controls.Add(Me.lblSettlements)
        Me.Fill_Panel.Controls.Add(Me.lnkChangeFacility)
        Me.Fill_Panel.Controls.Add(Me.linkBackupNow)
        Me.Fill_Panel.Controls.Add(Me.lblBankAccountError)
        Me.Fill_Panel.Controls.Add(Me.lblServerDateMismatch)
        Me.Fill_Panel.Controls.Add(Me.lnkProcessOrders)
        Me.Fill_Panel.Controls.Add(Me.lblRemoveFromList)
        Me.Fill_Panel.Controls.Add(Me.cmbBondOuts)
        Me.Fill_Panel.Controls.Add(Me.lblBondOuts)
        Me.Fill_Panel.Controls.Add(Me.lblBackupProblem)
        Me.Fill_Panel.Controls.Add(Me.lnkProcessHandheldOrders)
        Me.Fill_Panel.Controls.Add(Me.lblProcessHandheldOrders)
        Me.Fill_Panel.Controls.Add(Me.lblImportResidents)
        Me.Fill_Panel.Controls.Add(Me.linkCloseInvoices)
        Me.Fill_Panel.Controls.Add(Me.lblCloseInvoices)
        Me.Fill_Panel.Controls.Add(Me.picTraining)
        Me.Fill_Panel.Controls.Add(Me.lblTrainingLabel)
        Me.Fill_Panel.Controls.Add(Me.lblTrainingBox)
        Me.Fill_Panel.Controls.Add(Me.lblStatusCenter2)
        Me.Fill_Panel.Controls.Add(Me.lblStatusCenter1)
        Me.Fill_Panel.Controls.Add(Me.linkInventory)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.Fill_Panel.Controls.Add(Me.linkPayInvoice)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.linkOrder)
        Me.Fill_Panel.Controls.Add(Me.lblProcessOrders)
        Me.Fill_Panel.Controls.Add(Me.linkCheckbook)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.linkCashDrawer)
        Me.Fill_Panel.Controls.Add(Me.lblCashDrawer)
        Me.Fill_Panel.Controls.Add(Me.picWatermark)
        Me.Fill_Panel.Controls.Add(Me.picBackground)
        Me.Fill_Panel.Controls.Add(Me.Label1)
        Me.Fill_Panel.Controls.Add(Me.lblContactAdmin)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(702, 648)
        Me.Fill_Panel.TabIndex = 255
        '
        'lblCashDrawerAlert
        '
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.ForeColor = System.Drawing.Color.Red
        Me.lblCashDrawerAlert.Appearance = Appearance30
        Me.lblCashDrawerAlert.AutoSize = True
        Me.lblCashDrawerAlert.BackColorInternal = System.Drawing.Color.White
        Me.lblCashDrawerAlert.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashDrawerAlert.Location = New System.Drawing.Point(51, 190)
        Me.lblCashDrawerAlert.Name = "lblCashDrawerAlert"
        Me.lblCashDrawerAlert.Size = New System.Drawing.Size(276, 17)
        Me.lblCashDrawerAlert.TabIndex = 313
        Me.lblCashDrawerAlert.Text = "The following cash drawers are nearly full:"
        Me.lblCashDrawerAlert.Visible = False
        '
        'lnkPendingExportsDetails
        '
        Me.lnkPendingExportsDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkPendingExportsDetails.BackColor = System.Drawing.Color.White
        Me.lnkPendingExportsDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkPendingExportsDetails.Location = New System.Drawing.Point(472, 496)
        Me.lnkPendingExportsDetails.Name = "lnkPendingExportsDetails"
        Me.lnkPendingExportsDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkPendingExportsDetails.TabIndex = 312
        Me.lnkPendingExportsDetails.TabStop = True
        Me.lnkPendingExportsDetails.Text = "Details"
        Me.lnkPendingExportsDetails.Visible = False
        '
        'lnkPendingExportsClear
        '
        Me.lnkPendingExportsClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkPendingExportsClear.BackColor = System.Drawing.Color.White
        Me.lnkPendingExportsClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkPendingExportsClear.Location = New System.Drawing.Point(520, 496)
        Me.lnkPendingExportsClear.Name = "lnkPendingExportsClear"
        Me.lnkPendingExportsClear.Size = New System.Drawing.Size(48, 16)
        Me.lnkPendingExportsClear.TabIndex = 311
        Me.lnkPendingExportsClear.TabStop = True
        Me.lnkPendingExportsClear.Text = "Clear"
        Me.lnkPendingExportsClear.Visible = False
        '
        'lblPendingExportsFailure
        '
        Me.lblPendingExportsFailure.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.Red
        Me.lblPendingExportsFailure.Appearance = Appearance11
        Me.lblPendingExportsFailure.BackColorInternal = System.Drawing.Color.White
        Me.lblPendingExportsFailure.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPendingExportsFailure.Location = New System.Drawing.Point(50, 496)
        Me.lblPendingExportsFailure.Name = "lblPendingExportsFailure"
        Me.lblPendingExportsFailure.Size = New System.Drawing.Size(416, 24)
        Me.lblPendingExportsFailure.TabIndex = 310
        Me.lblPendingExportsFailure.Text = "Pending Exports Failure"
        Me.lblPendingExportsFailure.Visible = False
        '
        'lnkOldPreBookingsClear
        '
        Me.lnkOldPreBookingsClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkOldPreBookingsClear.BackColor = System.Drawing.Color.White
        Me.lnkOldPreBookingsClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkOldPreBookingsClear.Location = New System.Drawing.Point(520, 526)
        Me.lnkOldPreBookingsClear.Name = "lnkOldPreBookingsClear"
        Me.lnkOldPreBookingsClear.Size = New System.Drawing.Size(48, 16)
        Me.lnkOldPreBookingsClear.TabIndex = 309
        Me.lnkOldPreBookingsClear.TabStop = True
        Me.lnkOldPreBookingsClear.Text = "Clear"
        Me.lnkOldPreBookingsClear.Visible = False
        '
        'lnkOldPreBookingDetails
        '
        Me.lnkOldPreBookingDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkOldPreBookingDetails.BackColor = System.Drawing.Color.White
        Me.lnkOldPreBookingDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkOldPreBookingDetails.Location = New System.Drawing.Point(472, 526)
        Me.lnkOldPreBookingDetails.Name = "lnkOldPreBookingDetails"
        Me.lnkOldPreBookingDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkOldPreBookingDetails.TabIndex = 308
        Me.lnkOldPreBookingDetails.TabStop = True
        Me.lnkOldPreBookingDetails.Text = "Details"
        Me.lnkOldPreBookingDetails.Visible = False
        '
        'lblOldPreBookings
        '
        Me.lblOldPreBookings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.Red
        Me.lblOldPreBookings.Appearance = Appearance9
        Me.lblOldPreBookings.BackColorInternal = System.Drawing.Color.White
        Me.lblOldPreBookings.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldPreBookings.Location = New System.Drawing.Point(48, 522)
        Me.lblOldPreBookings.Name = "lblOldPreBookings"
        Me.lblOldPreBookings.Size = New System.Drawing.Size(416, 24)
        Me.lblOldPreBookings.TabIndex = 307
        Me.lblOldPreBookings.Text = "Pre-Bookings Older Than 48 Hours"
        Me.lblOldPreBookings.Visible = False
        '
        'lnkLANDAVELResidentReleaseClear
        '
        Me.lnkLANDAVELResidentReleaseClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkLANDAVELResidentReleaseClear.BackColor = System.Drawing.Color.White
        Me.lnkLANDAVELResidentReleaseClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLANDAVELResidentReleaseClear.Location = New System.Drawing.Point(520, 576)
        Me.lnkLANDAVELResidentReleaseClear.Name = "lnkLANDAVELResidentReleaseClear"
        Me.lnkLANDAVELResidentReleaseClear.Size = New System.Drawing.Size(48, 16)
        Me.lnkLANDAVELResidentReleaseClear.TabIndex = 306
        Me.lnkLANDAVELResidentReleaseClear.TabStop = True
        Me.lnkLANDAVELResidentReleaseClear.Text = "Clear"
        Me.lnkLANDAVELResidentReleaseClear.Visible = False
        '
        'lnkLANDAVELResidentReleaseDetails
        '
        Me.lnkLANDAVELResidentReleaseDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkLANDAVELResidentReleaseDetails.BackColor = System.Drawing.Color.White
        Me.lnkLANDAVELResidentReleaseDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLANDAVELResidentReleaseDetails.Location = New System.Drawing.Point(472, 576)
        Me.lnkLANDAVELResidentReleaseDetails.Name = "lnkLANDAVELResidentReleaseDetails"
        Me.lnkLANDAVELResidentReleaseDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkLANDAVELResidentReleaseDetails.TabIndex = 305
        Me.lnkLANDAVELResidentReleaseDetails.TabStop = True
        Me.lnkLANDAVELResidentReleaseDetails.Text = "Details"
        Me.lnkLANDAVELResidentReleaseDetails.Visible = False
        '
        'lblLANDAVELResidentReleaseProblem
        '
        Me.lblLANDAVELResidentReleaseProblem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.ForeColor = System.Drawing.Color.Red
        Me.lblLANDAVELResidentReleaseProblem.Appearance = Appearance12
        Me.lblLANDAVELResidentReleaseProblem.BackColorInternal = System.Drawing.Color.White
        Me.lblLANDAVELResidentReleaseProblem.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLANDAVELResidentReleaseProblem.Location = New System.Drawing.Point(48, 568)
        Me.lblLANDAVELResidentReleaseProblem.Name = "lblLANDAVELResidentReleaseProblem"
        Me.lblLANDAVELResidentReleaseProblem.Size = New System.Drawing.Size(416, 24)
        Me.lblLANDAVELResidentReleaseProblem.TabIndex = 304
        Me.lblLANDAVELResidentReleaseProblem.Text = "LANDAVEL Resident Release Problem"
        Me.lblLANDAVELResidentReleaseProblem.Visible = False
        '
        'lnkDebitRefundFailureDetails
        '
        Me.lnkDebitRefundFailureDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkDebitRefundFailureDetails.BackColor = System.Drawing.Color.White
        Me.lnkDebitRefundFailureDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDebitRefundFailureDetails.Location = New System.Drawing.Point(472, 496)
        Me.lnkDebitRefundFailureDetails.Name = "lnkDebitRefundFailureDetails"
        Me.lnkDebitRefundFailureDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkDebitRefundFailureDetails.TabIndex = 303
        Me.lnkDebitRefundFailureDetails.TabStop = True
        Me.lnkDebitRefundFailureDetails.Text = "Details"
        Me.lnkDebitRefundFailureDetails.Visible = False
        '
        'lnkDebitRefundFailureClear
        '
        Me.lnkDebitRefundFailureClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkDebitRefundFailureClear.BackColor = System.Drawing.Color.White
        Me.lnkDebitRefundFailureClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDebitRefundFailureClear.Location = New System.Drawing.Point(520, 496)
        Me.lnkDebitRefundFailureClear.Name = "lnkDebitRefundFailureClear"
        Me.lnkDebitRefundFailureClear.Size = New System.Drawing.Size(48, 16)
        Me.lnkDebitRefundFailureClear.TabIndex = 302
        Me.lnkDebitRefundFailureClear.TabStop = True
        Me.lnkDebitRefundFailureClear.Text = "Clear"
        Me.lnkDebitRefundFailureClear.Visible = False
        '
        'lblDebitRefundFailure
        '
        Me.lblDebitRefundFailure.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.ForeColor = System.Drawing.Color.Red
        Me.lblDebitRefundFailure.Appearance = Appearance15
        Me.lblDebitRefundFailure.BackColorInternal = System.Drawing.Color.White
        Me.lblDebitRefundFailure.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitRefundFailure.Location = New System.Drawing.Point(48, 496)
        Me.lblDebitRefundFailure.Name = "lblDebitRefundFailure"
        Me.lblDebitRefundFailure.Size = New System.Drawing.Size(416, 24)
        Me.lblDebitRefundFailure.TabIndex = 301
        Me.lblDebitRefundFailure.Text = "Debit Refund Failure"
        Me.lblDebitRefundFailure.Visible = False
        '
        'lnkSELROLORMissingRestrictionsClear
        '
        Me.lnkSELROLORMissingRestrictionsClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkSELROLORMissingRestrictionsClear.BackColor = System.Drawing.Color.White
        Me.lnkSELROLORMissingRestrictionsClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSELROLORMissingRestrictionsClear.Location = New System.Drawing.Point(520, 496)
        Me.lnkSELROLORMissingRestrictionsClear.Name = "lnkSELROLORMissingRestrictionsClear"
        Me.lnkSELROLORMissingRestrictionsClear.Size = New System.Drawing.Size(48, 16)
        Me.lnkSELROLORMissingRestrictionsClear.TabIndex = 300
        Me.lnkSELROLORMissingRestrictionsClear.TabStop = True
        Me.lnkSELROLORMissingRestrictionsClear.Text = "Clear"
        Me.lnkSELROLORMissingRestrictionsClear.Visible = False
        '
        'lnkSELROLORMissingRestrictionsDetails
        '
        Me.lnkSELROLORMissingRestrictionsDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkSELROLORMissingRestrictionsDetails.BackColor = System.Drawing.Color.White
        Me.lnkSELROLORMissingRestrictionsDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSELROLORMissingRestrictionsDetails.Location = New System.Drawing.Point(472, 496)
        Me.lnkSELROLORMissingRestrictionsDetails.Name = "lnkSELROLORMissingRestrictionsDetails"
        Me.lnkSELROLORMissingRestrictionsDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkSELROLORMissingRestrictionsDetails.TabIndex = 299
        Me.lnkSELROLORMissingRestrictionsDetails.TabStop = True
        Me.lnkSELROLORMissingRestrictionsDetails.Text = "Details"
        Me.lnkSELROLORMissingRestrictionsDetails.Visible = False
        '
        'lblSELROLORMissingRestrictions
        '
        Me.lblSELROLORMissingRestrictions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.ForeColor = System.Drawing.Color.Red
        Me.lblSELROLORMissingRestrictions.Appearance = Appearance16
        Me.lblSELROLORMissingRestrictions.BackColorInternal = System.Drawing.Color.White
        Me.lblSELROLORMissingRestrictions.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSELROLORMissingRestrictions.Location = New System.Drawing.Point(48, 496)
        Me.lblSELROLORMissingRestrictions.Name = "lblSELROLORMissingRestrictions"
        Me.lblSELROLORMissingRestrictions.Size = New System.Drawing.Size(416, 24)
        Me.lblSELROLORMissingRestrictions.TabIndex = 298
        Me.lblSELROLORMissingRestrictions.Text = "Missing Restrictions in Account Sync"
        Me.lblSELROLORMissingRestrictions.Visible = False
        '
        'lnkConflictedRestrictionsClear
        '
        Me.lnkConflictedRestrictionsClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkConflictedRestrictionsClear.BackColor = System.Drawing.Color.White
        Me.lnkConflictedRestrictionsClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkConflictedRestrictionsClear.Location = New System.Drawing.Point(520, 524)
        Me.lnkConflictedRestrictionsClear.Name = "lnkConflictedRestrictionsClear"
        Me.lnkConflictedRestrictionsClear.Size = New System.Drawing.Size(48, 16)
        Me.lnkConflictedRestrictionsClear.TabIndex = 297
        Me.lnkConflictedRestrictionsClear.TabStop = True
        Me.lnkConflictedRestrictionsClear.Text = "Clear"
        Me.lnkConflictedRestrictionsClear.Visible = False
        '
        'lnkConflictedRestrictionsDetails
        '
        Me.lnkConflictedRestrictionsDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkConflictedRestrictionsDetails.BackColor = System.Drawing.Color.White
        Me.lnkConflictedRestrictionsDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkConflictedRestrictionsDetails.Location = New System.Drawing.Point(472, 524)
        Me.lnkConflictedRestrictionsDetails.Name = "lnkConflictedRestrictionsDetails"
        Me.lnkConflictedRestrictionsDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkConflictedRestrictionsDetails.TabIndex = 296
        Me.lnkConflictedRestrictionsDetails.TabStop = True
        Me.lnkConflictedRestrictionsDetails.Text = "Details"
        Me.lnkConflictedRestrictionsDetails.Visible = False
        '
        'lblConflictedRestrictions
        '
        Me.lblConflictedRestrictions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ForeColor = System.Drawing.Color.Red
        Me.lblConflictedRestrictions.Appearance = Appearance17
        Me.lblConflictedRestrictions.BackColorInternal = System.Drawing.Color.White
        Me.lblConflictedRestrictions.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConflictedRestrictions.Location = New System.Drawing.Point(48, 520)
        Me.lblConflictedRestrictions.Name = "lblConflictedRestrictions"
        Me.lblConflictedRestrictions.Size = New System.Drawing.Size(416, 24)
        Me.lblConflictedRestrictions.TabIndex = 295
        Me.lblConflictedRestrictions.Text = "Conflicted Auto Post Restrictions"
        Me.lblConflictedRestrictions.Visible = False
        '
        'lblCollectCommissaryPostingErrorClear
        '
        Me.lblCollectCommissaryPostingErrorClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCollectCommissaryPostingErrorClear.BackColor = System.Drawing.Color.White
        Me.lblCollectCommissaryPostingErrorClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollectCommissaryPostingErrorClear.Location = New System.Drawing.Point(520, 524)
        Me.lblCollectCommissaryPostingErrorClear.Name = "lblCollectCommissaryPostingErrorClear"
        Me.lblCollectCommissaryPostingErrorClear.Size = New System.Drawing.Size(48, 16)
        Me.lblCollectCommissaryPostingErrorClear.TabIndex = 294
        Me.lblCollectCommissaryPostingErrorClear.TabStop = True
        Me.lblCollectCommissaryPostingErrorClear.Text = "Clear"
        Me.lblCollectCommissaryPostingErrorClear.Visible = False
        '
        'lblCollectCommissaryPostingErrorDetails
        '
        Me.lblCollectCommissaryPostingErrorDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCollectCommissaryPostingErrorDetails.BackColor = System.Drawing.Color.White
        Me.lblCollectCommissaryPostingErrorDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollectCommissaryPostingErrorDetails.Location = New System.Drawing.Point(472, 524)
        Me.lblCollectCommissaryPostingErrorDetails.Name = "lblCollectCommissaryPostingErrorDetails"
        Me.lblCollectCommissaryPostingErrorDetails.Size = New System.Drawing.Size(48, 16)
        Me.lblCollectCommissaryPostingErrorDetails.TabIndex = 293
        Me.lblCollectCommissaryPostingErrorDetails.TabStop = True
        Me.lblCollectCommissaryPostingErrorDetails.Text = "Details"
        Me.lblCollectCommissaryPostingErrorDetails.Visible = False
        '
        'lblCollectCommissaryPostingError
        '
        Me.lblCollectCommissaryPostingError.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.ForeColor = System.Drawing.Color.Red
        Me.lblCollectCommissaryPostingError.Appearance = Appearance18
        Me.lblCollectCommissaryPostingError.BackColorInternal = System.Drawing.Color.White
        Me.lblCollectCommissaryPostingError.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollectCommissaryPostingError.Location = New System.Drawing.Point(48, 520)
        Me.lblCollectCommissaryPostingError.Name = "lblCollectCommissaryPostingError"
        Me.lblCollectCommissaryPostingError.Size = New System.Drawing.Size(416, 24)
        Me.lblCollectCommissaryPostingError.TabIndex = 292
        Me.lblCollectCommissaryPostingError.Text = "Collect Commissary Posting Problem"
        Me.lblCollectCommissaryPostingError.Visible = False
        '
        'lnkInventoryImportClear
        '
        Me.lnkInventoryImportClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkInventoryImportClear.BackColor = System.Drawing.Color.White
        Me.lnkInventoryImportClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInventoryImportClear.Location = New System.Drawing.Point(520, 548)
        Me.lnkInventoryImportClear.Name = "lnkInventoryImportClear"
        Me.lnkInventoryImportClear.Size = New System.Drawing.Size(48, 16)
        Me.lnkInventoryImportClear.TabIndex = 291
        Me.lnkInventoryImportClear.TabStop = True
        Me.lnkInventoryImportClear.Text = "Clear"
        Me.lnkInventoryImportClear.Visible = False
        '
        'lnkInventoryImportDetails
        '
        Me.lnkInventoryImportDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkInventoryImportDetails.BackColor = System.Drawing.Color.White
        Me.lnkInventoryImportDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInventoryImportDetails.Location = New System.Drawing.Point(472, 548)
        Me.lnkInventoryImportDetails.Name = "lnkInventoryImportDetails"
        Me.lnkInventoryImportDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkInventoryImportDetails.TabIndex = 290
        Me.lnkInventoryImportDetails.TabStop = True
        Me.lnkInventoryImportDetails.Text = "Details"
        Me.lnkInventoryImportDetails.Visible = False
        '
        'lblInventoryImportProblem
        '
        Me.lblInventoryImportProblem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.Red
        Me.lblInventoryImportProblem.Appearance = Appearance19
        Me.lblInventoryImportProblem.BackColorInternal = System.Drawing.Color.White
        Me.lblInventoryImportProblem.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventoryImportProblem.Location = New System.Drawing.Point(48, 544)
        Me.lblInventoryImportProblem.Name = "lblInventoryImportProblem"
        Me.lblInventoryImportProblem.Size = New System.Drawing.Size(416, 24)
        Me.lblInventoryImportProblem.TabIndex = 289
        Me.lblInventoryImportProblem.Text = "Inventory Import Problem"
        Me.lblInventoryImportProblem.Visible = False
        '
        'lnkACHImportClear
        '
        Me.lnkACHImportClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkACHImportClear.BackColor = System.Drawing.Color.White
        Me.lnkACHImportClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkACHImportClear.Location = New System.Drawing.Point(520, 524)
        Me.lnkACHImportClear.Name = "lnkACHImportClear"
        Me.lnkACHImportClear.Size = New System.Drawing.Size(48, 16)
        Me.lnkACHImportClear.TabIndex = 288
        Me.lnkACHImportClear.TabStop = True
        Me.lnkACHImportClear.Text = "Clear"
        Me.lnkACHImportClear.Visible = False
        '
        'lnkACHImportDetails
        '
        Me.lnkACHImportDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkACHImportDetails.BackColor = System.Drawing.Color.White
        Me.lnkACHImportDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkACHImportDetails.Location = New System.Drawing.Point(472, 524)
        Me.lnkACHImportDetails.Name = "lnkACHImportDetails"
        Me.lnkACHImportDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkACHImportDetails.TabIndex = 287
        Me.lnkACHImportDetails.TabStop = True
        Me.lnkACHImportDetails.Text = "Details"
        Me.lnkACHImportDetails.Visible = False
        '
        'lblACHImportProblem
        '
        Me.lblACHImportProblem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.ForeColor = System.Drawing.Color.Red
        Me.lblACHImportProblem.Appearance = Appearance20
        Me.lblACHImportProblem.BackColorInternal = System.Drawing.Color.White
        Me.lblACHImportProblem.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACHImportProblem.Location = New System.Drawing.Point(48, 520)
        Me.lblACHImportProblem.Name = "lblACHImportProblem"
        Me.lblACHImportProblem.Size = New System.Drawing.Size(416, 24)
        Me.lblACHImportProblem.TabIndex = 286
        Me.lblACHImportProblem.Text = "Import Problem"
        Me.lblACHImportProblem.Visible = False
        '
        'lblCashDrawerError
        '
        Me.lblCashDrawerError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.ForeColor = System.Drawing.Color.Red
        Me.lblCashDrawerError.Appearance = Appearance21
        Me.lblCashDrawerError.BackColorInternal = System.Drawing.Color.White
        Me.lblCashDrawerError.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashDrawerError.Location = New System.Drawing.Point(48, 56)
        Me.lblCashDrawerError.Name = "lblCashDrawerError"
        Me.lblCashDrawerError.Size = New System.Drawing.Size(614, 48)
        Me.lblCashDrawerError.TabIndex = 267
        Me.lblCashDrawerError.Text = "User cannot access currently assigned cash drawer."
        Me.lblCashDrawerError.Visible = False
        '
        'linkWorkReleaseDrawer
        '
        Me.linkWorkReleaseDrawer.BackColor = System.Drawing.Color.White
        Me.linkWorkReleaseDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkWorkReleaseDrawer.Location = New System.Drawing.Point(568, 132)
        Me.linkWorkReleaseDrawer.Name = "linkWorkReleaseDrawer"
        Me.linkWorkReleaseDrawer.Size = New System.Drawing.Size(104, 16)
        Me.linkWorkReleaseDrawer.TabIndex = 284
        Me.linkWorkReleaseDrawer.TabStop = True
        Me.linkWorkReleaseDrawer.Text = "Count it now?"
        Me.linkWorkReleaseDrawer.Visible = False
        '
        'lblWorkReleaseCashDrawer
        '
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Me.lblWorkReleaseCashDrawer.Appearance = Appearance22
        Me.lblWorkReleaseCashDrawer.BackColorInternal = System.Drawing.Color.White
        Me.lblWorkReleaseCashDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkReleaseCashDrawer.Location = New System.Drawing.Point(48, 131)
        Me.lblWorkReleaseCashDrawer.Name = "lblWorkReleaseCashDrawer"
        Me.lblWorkReleaseCashDrawer.Size = New System.Drawing.Size(512, 16)
        Me.lblWorkReleaseCashDrawer.TabIndex = 285
        Me.lblWorkReleaseCashDrawer.Text = "You have $10000.23 in the Work Release cash drawer that hasn't been counted."
        Me.lblWorkReleaseCashDrawer.Visible = False
        '
        'lnkBondingInterfaceClear
        '
        Me.lnkBondingInterfaceClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkBondingInterfaceClear.BackColor = System.Drawing.Color.White
        Me.lnkBondingInterfaceClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkBondingInterfaceClear.Location = New System.Drawing.Point(520, 496)
        Me.lnkBondingInterfaceClear.Name = "lnkBondingInterfaceClear"
        Me.lnkBondingInterfaceClear.Size = New System.Drawing.Size(48, 16)
        Me.lnkBondingInterfaceClear.TabIndex = 281
        Me.lnkBondingInterfaceClear.TabStop = True
        Me.lnkBondingInterfaceClear.Text = "Clear"
        Me.lnkBondingInterfaceClear.Visible = False
        '
        'lnkBondingInterfaceDetails
        '
        Me.lnkBondingInterfaceDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkBondingInterfaceDetails.BackColor = System.Drawing.Color.White
        Me.lnkBondingInterfaceDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkBondingInterfaceDetails.Location = New System.Drawing.Point(472, 496)
        Me.lnkBondingInterfaceDetails.Name = "lnkBondingInterfaceDetails"
        Me.lnkBondingInterfaceDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkBondingInterfaceDetails.TabIndex = 280
        Me.lnkBondingInterfaceDetails.TabStop = True
        Me.lnkBondingInterfaceDetails.Text = "Details"
        Me.lnkBondingInterfaceDetails.Visible = False
        '
        'lblBondingInterfaceError
        '
        Me.lblBondingInterfaceError.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.ForeColor = System.Drawing.Color.Red
        Me.lblBondingInterfaceError.Appearance = Appearance23
        Me.lblBondingInterfaceError.BackColorInternal = System.Drawing.Color.White
        Me.lblBondingInterfaceError.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBondingInterfaceError.Location = New System.Drawing.Point(48, 496)
        Me.lblBondingInterfaceError.Name = "lblBondingInterfaceError"
        Me.lblBondingInterfaceError.Size = New System.Drawing.Size(416, 24)
        Me.lblBondingInterfaceError.TabIndex = 279
        Me.lblBondingInterfaceError.Text = "Bonding Interface Import Problem"
        Me.lblBondingInterfaceError.Visible = False
        '
        'linkBondingDrawer
        '
        Me.linkBondingDrawer.BackColor = System.Drawing.Color.White
        Me.linkBondingDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkBondingDrawer.Location = New System.Drawing.Point(568, 112)
        Me.linkBondingDrawer.Name = "linkBondingDrawer"
        Me.linkBondingDrawer.Size = New System.Drawing.Size(104, 16)
        Me.linkBondingDrawer.TabIndex = 282
        Me.linkBondingDrawer.TabStop = True
        Me.linkBondingDrawer.Text = "Count it now?"
        Me.linkBondingDrawer.Visible = False
        '
        'lblBondingCashDrawer
        '
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.ForeColor = System.Drawing.Color.DimGray
        Me.lblBondingCashDrawer.Appearance = Appearance25
        Me.lblBondingCashDrawer.BackColorInternal = System.Drawing.Color.White
        Me.lblBondingCashDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBondingCashDrawer.Location = New System.Drawing.Point(48, 112)
        Me.lblBondingCashDrawer.Name = "lblBondingCashDrawer"
        Me.lblBondingCashDrawer.Size = New System.Drawing.Size(475, 16)
        Me.lblBondingCashDrawer.TabIndex = 283
        Me.lblBondingCashDrawer.Text = "You have $10000.23 in the Bonding cash drawer that hasn't been counted."
        Me.lblBondingCashDrawer.Visible = False
        '
        'lblCommissaryErrorClear
        '
        Me.lblCommissaryErrorClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCommissaryErrorClear.BackColor = System.Drawing.Color.White
        Me.lblCommissaryErrorClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommissaryErrorClear.Location = New System.Drawing.Point(520, 476)
        Me.lblCommissaryErrorClear.Name = "lblCommissaryErrorClear"
        Me.lblCommissaryErrorClear.Size = New System.Drawing.Size(48, 16)
        Me.lblCommissaryErrorClear.TabIndex = 278
        Me.lblCommissaryErrorClear.TabStop = True
        Me.lblCommissaryErrorClear.Text = "Clear"
        Me.lblCommissaryErrorClear.Visible = False
        '
        'lblCommissaryErrorDetails
        '
        Me.lblCommissaryErrorDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCommissaryErrorDetails.BackColor = System.Drawing.Color.White
        Me.lblCommissaryErrorDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommissaryErrorDetails.Location = New System.Drawing.Point(472, 476)
        Me.lblCommissaryErrorDetails.Name = "lblCommissaryErrorDetails"
        Me.lblCommissaryErrorDetails.Size = New System.Drawing.Size(48, 16)
        Me.lblCommissaryErrorDetails.TabIndex = 277
        Me.lblCommissaryErrorDetails.TabStop = True
        Me.lblCommissaryErrorDetails.Text = "Details"
        Me.lblCommissaryErrorDetails.Visible = False
        '
        'lblCommissaryError
        '
        Me.lblCommissaryError.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.ForeColor = System.Drawing.Color.Red
        Me.lblCommissaryError.Appearance = Appearance26
        Me.lblCommissaryError.BackColorInternal = System.Drawing.Color.White
        Me.lblCommissaryError.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommissaryError.Location = New System.Drawing.Point(48, 472)
        Me.lblCommissaryError.Name = "lblCommissaryError"
        Me.lblCommissaryError.Size = New System.Drawing.Size(416, 24)
        Me.lblCommissaryError.TabIndex = 276
        Me.lblCommissaryError.Text = "Commissary Purchase Import Problem"
        Me.lblCommissaryError.Visible = False
        '
        'linkSavingsCashDrawer
        '
        Me.linkSavingsCashDrawer.BackColor = System.Drawing.Color.White
        Me.linkSavingsCashDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkSavingsCashDrawer.Location = New System.Drawing.Point(568, 92)
        Me.linkSavingsCashDrawer.Name = "linkSavingsCashDrawer"
        Me.linkSavingsCashDrawer.Size = New System.Drawing.Size(104, 16)
        Me.linkSavingsCashDrawer.TabIndex = 275
        Me.linkSavingsCashDrawer.TabStop = True
        Me.linkSavingsCashDrawer.Text = "Count it now?"
        Me.linkSavingsCashDrawer.Visible = False
        '
        'lblSavingsCashDrawer
        '
        Appearance27.ForeColor = System.Drawing.Color.DimGray
        Me.lblSavingsCashDrawer.Appearance = Appearance27
        Me.lblSavingsCashDrawer.BackColorInternal = System.Drawing.Color.White
        Me.lblSavingsCashDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavingsCashDrawer.Location = New System.Drawing.Point(48, 92)
        Me.lblSavingsCashDrawer.Name = "lblSavingsCashDrawer"
        Me.lblSavingsCashDrawer.Size = New System.Drawing.Size(475, 16)
        Me.lblSavingsCashDrawer.TabIndex = 274
        Me.lblSavingsCashDrawer.Text = "You have $10000.23 in the savings cash drawer that hasn't been counted."
        Me.lblSavingsCashDrawer.Visible = False
        '
        'lnkSettlements
        '
        Me.lnkSettlements.BackColor = System.Drawing.Color.White
        Me.lnkSettlements.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSettlements.Location = New System.Drawing.Point(472, 333)
        Me.lnkSettlements.Name = "lnkSettlements"
        Me.lnkSettlements.Size = New System.Drawing.Size(104, 16)
        Me.lnkSettlements.TabIndex = 273
        Me.lnkSettlements.TabStop = True
        Me.lnkSettlements.Text = "Process now?"
        Me.lnkSettlements.Visible = False
        '
        'lblSettlements
        '
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Me.lblSettlements.Appearance = Appearance28
        Me.lblSettlements.BackColorInternal = System.Drawing.Color.White
        Me.lblSettlements.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSettlements.Location = New System.Drawing.Point(48, 333)
        Me.lblSettlements.Name = "lblSettlements"
        Me.lblSettlements.Size = New System.Drawing.Size(408, 24)
        Me.lblSettlements.TabIndex = 272
        Me.lblSettlements.Text = "There are settlements that can be processed."
        Me.lblSettlements.Visible = False
        '
        'lnkChangeFacility
        '
        Me.lnkChangeFacility.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkChangeFacility.BackColor = System.Drawing.Color.White
        Me.lnkChangeFacility.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkChangeFacility.LinkColor = System.Drawing.Color.Blue
        Me.lnkChangeFacility.Location = New System.Drawing.Point(630, 16)
        Me.lnkChangeFacility.Name = "lnkChangeFacility"
        Me.lnkChangeFacility.Size = New System.Drawing.Size(56, 40)
        Me.lnkChangeFacility.TabIndex = 271
        Me.lnkChangeFacility.TabStop = True
        Me.lnkChangeFacility.Text = "Change Facility"
        Me.lnkChangeFacility.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkChangeFacility.Visible = False
        '
        'linkBackupNow
        '
        Me.linkBackupNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkBackupNow.BackColor = System.Drawing.Color.White
        Me.linkBackupNow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkBackupNow.Location = New System.Drawing.Point(48, 624)
        Me.linkBackupNow.Name = "linkBackupNow"
        Me.linkBackupNow.Size = New System.Drawing.Size(104, 16)
        Me.linkBackupNow.TabIndex = 261
        Me.linkBackupNow.TabStop = True
        Me.linkBackupNow.Text = "Backup now?"
        Me.linkBackupNow.Visible = False
        '
        'lblBankAccountError
        '
        Me.lblBankAccountError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.ForeColor = System.Drawing.Color.Red
        Me.lblBankAccountError.Appearance = Appearance29
        Me.lblBankAccountError.BackColorInternal = System.Drawing.Color.White
        Me.lblBankAccountError.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccountError.Location = New System.Drawing.Point(48, 112)
        Me.lblBankAccountError.Name = "lblBankAccountError"
        Me.lblBankAccountError.Size = New System.Drawing.Size(614, 24)
        Me.lblBankAccountError.TabIndex = 268
        Me.lblBankAccountError.Text = "User has no bank account access."
        Me.lblBankAccountError.Visible = False
        '
        'lblServerDateMismatch
        '
        Me.lblServerDateMismatch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.ForeColor = System.Drawing.Color.Red
        Me.lblServerDateMismatch.Appearance = Appearance31
        Me.lblServerDateMismatch.BackColorInternal = System.Drawing.Color.White
        Me.lblServerDateMismatch.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServerDateMismatch.Location = New System.Drawing.Point(40, 440)
        Me.lblServerDateMismatch.Name = "lblServerDateMismatch"
        Me.lblServerDateMismatch.Size = New System.Drawing.Size(614, 24)
        Me.lblServerDateMismatch.TabIndex = 266
        Me.lblServerDateMismatch.Text = "Server date does not match this computer's date"
        Me.lblServerDateMismatch.Visible = False
        '
        'lnkProcessOrders
        '
        Me.lnkProcessOrders.BackColor = System.Drawing.Color.White
        Me.lnkProcessOrders.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkProcessOrders.Location = New System.Drawing.Point(472, 317)
        Me.lnkProcessOrders.Name = "lnkProcessOrders"
        Me.lnkProcessOrders.Size = New System.Drawing.Size(104, 16)
        Me.lnkProcessOrders.TabIndex = 265
        Me.lnkProcessOrders.TabStop = True
        Me.lnkProcessOrders.Text = "Process now?"
        Me.lnkProcessOrders.Visible = False
        '
        'lblRemoveFromList
        '
        Me.lblRemoveFromList.BackColor = System.Drawing.Color.White
        Me.lblRemoveFromList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemoveFromList.Location = New System.Drawing.Point(560, 160)
        Me.lblRemoveFromList.Name = "lblRemoveFromList"
        Me.lblRemoveFromList.Size = New System.Drawing.Size(120, 16)
        Me.lblRemoveFromList.TabIndex = 264
        Me.lblRemoveFromList.TabStop = True
        Me.lblRemoveFromList.Text = "Remove From List"
        Me.lblRemoveFromList.Visible = False
        '
        'cmbBondOuts
        '
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance32.TextHAlignAsString = "Center"
        Me.cmbBondOuts.Appearance = Appearance32
        Me.cmbBondOuts.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBondOuts.ButtonAppearance = Appearance33
        Me.cmbBondOuts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmbBondOuts.DropDownButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.cmbBondOuts.DropDownListAlignment = Infragistics.Win.DropDownListAlignment.Right
        Me.cmbBondOuts.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBondOuts.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBondOuts.Location = New System.Drawing.Point(208, 156)
        Me.cmbBondOuts.Name = "cmbBondOuts"
        Me.cmbBondOuts.Size = New System.Drawing.Size(344, 23)
        Me.cmbBondOuts.TabIndex = 263
        Me.cmbBondOuts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbBondOuts.Visible = False
        '
        'lblBondOuts
        '
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.ForeColor = System.Drawing.Color.Red
        Me.lblBondOuts.Appearance = Appearance34
        Me.lblBondOuts.BackColorInternal = System.Drawing.Color.White
        Me.lblBondOuts.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBondOuts.Location = New System.Drawing.Point(48, 152)
        Me.lblBondOuts.Name = "lblBondOuts"
        Me.lblBondOuts.Size = New System.Drawing.Size(160, 32)
        Me.lblBondOuts.TabIndex = 262
        Me.lblBondOuts.Text = "Bond Outs"
        Me.lblBondOuts.Visible = False
        '
        'lblBackupProblem
        '
        Me.lblBackupProblem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.ForeColor = System.Drawing.Color.Red
        Me.lblBackupProblem.Appearance = Appearance35
        Me.lblBackupProblem.BackColorInternal = System.Drawing.Color.White
        Me.lblBackupProblem.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackupProblem.Location = New System.Drawing.Point(48, 600)
        Me.lblBackupProblem.Name = "lblBackupProblem"
        Me.lblBackupProblem.Size = New System.Drawing.Size(422, 24)
        Me.lblBackupProblem.TabIndex = 260
        Me.lblBackupProblem.Text = "Last Backup:"
        Me.lblBackupProblem.Visible = False
        '
        'lnkProcessHandheldOrders
        '
        Me.lnkProcessHandheldOrders.BackColor = System.Drawing.Color.White
        Me.lnkProcessHandheldOrders.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkProcessHandheldOrders.Location = New System.Drawing.Point(472, 120)
        Me.lnkProcessHandheldOrders.Name = "lnkProcessHandheldOrders"
        Me.lnkProcessHandheldOrders.Size = New System.Drawing.Size(104, 16)
        Me.lnkProcessHandheldOrders.TabIndex = 259
        Me.lnkProcessHandheldOrders.TabStop = True
        Me.lnkProcessHandheldOrders.Text = "Process now?"
        Me.lnkProcessHandheldOrders.Visible = False
        '
        'lblProcessHandheldOrders
        '
        Appearance36.ForeColor = System.Drawing.Color.DimGray
        Me.lblProcessHandheldOrders.Appearance = Appearance36
        Me.lblProcessHandheldOrders.BackColorInternal = System.Drawing.Color.White
        Me.lblProcessHandheldOrders.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessHandheldOrders.Location = New System.Drawing.Point(48, 120)
        Me.lblProcessHandheldOrders.Name = "lblProcessHandheldOrders"
        Me.lblProcessHandheldOrders.Size = New System.Drawing.Size(424, 16)
        Me.lblProcessHandheldOrders.TabIndex = 258
        Me.lblProcessHandheldOrders.Text = "Process recent handheld orders (does not finalize)."
        Me.lblProcessHandheldOrders.Visible = False
        '
        'lblImportResidents
        '
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.ForeColor = System.Drawing.Color.Red
        Me.lblImportResidents.Appearance = Appearance37
        Me.lblImportResidents.BackColorInternal = System.Drawing.Color.White
        Me.lblImportResidents.Font = New System.Drawing.Font("Arial", 30.0!, System.Drawing.FontStyle.Bold)
        Me.lblImportResidents.Location = New System.Drawing.Point(51, 222)
        Me.lblImportResidents.Name = "lblImportResidents"
        Me.lblImportResidents.Size = New System.Drawing.Size(488, 96)
        Me.lblImportResidents.TabIndex = 257
        Me.lblImportResidents.Text = "Residents NOT Imported Today"
        Me.lblImportResidents.Visible = False
        '
        'linkCloseInvoices
        '
        Me.linkCloseInvoices.BackColor = System.Drawing.Color.White
        Me.linkCloseInvoices.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkCloseInvoices.Location = New System.Drawing.Point(472, 145)
        Me.linkCloseInvoices.Name = "linkCloseInvoices"
        Me.linkCloseInvoices.Size = New System.Drawing.Size(104, 16)
        Me.linkCloseInvoices.TabIndex = 256
        Me.linkCloseInvoices.TabStop = True
        Me.linkCloseInvoices.Text = "Close now?"
        Me.linkCloseInvoices.Visible = False
        '
        'lblCloseInvoices
        '
        Appearance38.ForeColor = System.Drawing.Color.DimGray
        Me.lblCloseInvoices.Appearance = Appearance38
        Me.lblCloseInvoices.BackColorInternal = System.Drawing.Color.White
        Me.lblCloseInvoices.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseInvoices.Location = New System.Drawing.Point(48, 145)
        Me.lblCloseInvoices.Name = "lblCloseInvoices"
        Me.lblCloseInvoices.Size = New System.Drawing.Size(424, 16)
        Me.lblCloseInvoices.TabIndex = 255
        Me.lblCloseInvoices.Text = "Close pending invoices before the end of the day."
        Me.lblCloseInvoices.Visible = False
        '
        'lblContactAdmin
        '
        Me.lblContactAdmin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.ForeColor = System.Drawing.Color.Red
        Me.lblContactAdmin.Appearance = Appearance40
        Me.lblContactAdmin.BackColorInternal = System.Drawing.Color.White
        Me.lblContactAdmin.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactAdmin.Location = New System.Drawing.Point(48, 136)
        Me.lblContactAdmin.Name = "lblContactAdmin"
        Me.lblContactAdmin.Size = New System.Drawing.Size(614, 80)
        Me.lblContactAdmin.TabIndex = 269
        Me.lblContactAdmin.Text = "Please contact your local administrator to fix the errors listed above.  Lockdown" &
    " may not function correctly until they are resolved."
        Me.lblContactAdmin.Visible = False
        '
        'timMinuteStatus
        '
        Me.timMinuteStatus.Enabled = True
        Me.timMinuteStatus.Interval = 60000
        '
        'lblCaldenexWRAutofillIssues
        '
        Me.lblCaldenexWRAutofillIssues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.ForeColor = System.Drawing.Color.Red
        Me.lblCaldenexWRAutofillIssues.Appearance = Appearance39
        Me.lblCaldenexWRAutofillIssues.BackColorInternal = System.Drawing.Color.White
        Me.lblCaldenexWRAutofillIssues.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaldenexWRAutofillIssues.Location = New System.Drawing.Point(48, 521)
        Me.lblCaldenexWRAutofillIssues.Name = "lblCaldenexWRAutofillIssues"
        Me.lblCaldenexWRAutofillIssues.Size = New System.Drawing.Size(416, 24)
        Me.lblCaldenexWRAutofillIssues.TabIndex = 314
        Me.lblCaldenexWRAutofillIssues.Text = "Work Release Card Auto Top-off Issues"
        Me.lblCaldenexWRAutofillIssues.Visible = False
        '
        'lnkWRAutoTopOffDetails
        '
        Me.lnkWRAutoTopOffDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkWRAutoTopOffDetails.BackColor = System.Drawing.Color.White
        Me.lnkWRAutoTopOffDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkWRAutoTopOffDetails.Location = New System.Drawing.Point(472, 526)
        Me.lnkWRAutoTopOffDetails.Name = "lnkWRAutoTopOffDetails"
        Me.lnkWRAutoTopOffDetails.Size = New System.Drawing.Size(48, 16)
        Me.lnkWRAutoTopOffDetails.TabIndex = 315
        Me.lnkWRAutoTopOffDetails.TabStop = True
        Me.lnkWRAutoTopOffDetails.Text = "Details"
        Me.lnkWRAutoTopOffDetails.Visible = False
        '
        'lnkClearWRCardTopOffIssues
        '
        Me.lnkClearWRCardTopOffIssues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkClearWRCardTopOffIssues.BackColor = System.Drawing.Color.White
        Me.lnkClearWRCardTopOffIssues.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkClearWRCardTopOffIssues.Location = New System.Drawing.Point(520, 527)
        Me.lnkClearWRCardTopOffIssues.Name = "lnkClearWRCardTopOffIssues"
        Me.lnkClearWRCardTopOffIssues.Size = New System.Drawing.Size(48, 16)
        Me.lnkClearWRCardTopOffIssues.TabIndex = 316
        Me.lnkClearWRCardTopOffIssues.TabStop = True
        Me.lnkClearWRCardTopOffIssues.Text = "Clear"
        Me.lnkClearWRCardTopOffIssues.Visible = False
        '
        'ucMainStatus
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucMainStatus"
        Me.Size = New System.Drawing.Size(702, 648)
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.cmbBondOuts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
