<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucInvoicePrinting
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbInvoices As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkResidentList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvoice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGroupSales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblExportInvoice As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents chkResidentHousing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCreditInvoices As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSpecialProductSales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picSpecialProducts As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSaveSettings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkResidentHousingSubtotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbQuickDates As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblPeriodReporting As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInvoiceReporting As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInvoiceHDR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPeriodHDR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDailyTotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picResListFilter As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents optSort As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAllFacilities As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCommissionTotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCommissionDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentHousingReceipt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucInvoicePrinting))
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblInvoiceHDR = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.cmbInvoices = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkResidentList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton
        Me.cmdView = New Infragistics.Win.Misc.UltraButton
        Me.chkProductList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkGroupSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblExportInvoice = New Infragistics.Win.Misc.UltraLabel
        Me.Fill_Panel = New System.Windows.Forms.Panel
        Me.lblLocations = New Infragistics.Win.Misc.UltraLabel
        Me.chkResidentHousingReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCommissionDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCommissionTotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblAllFacilities = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.optSort = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.picResListFilter = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.chkDailyTotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblInvoiceReporting = New Infragistics.Win.Misc.UltraLabel
        Me.lblPeriodReporting = New Infragistics.Win.Misc.UltraLabel
        Me.lblPeriodHDR = New Infragistics.Win.Misc.UltraLabel
        Me.cmbQuickDates = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.chkResidentHousingSubtotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblSaveSettings = New Infragistics.Win.Misc.UltraLabel
        Me.picSpecialProducts = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.chkSpecialProductSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCreditInvoices = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentHousing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.chkResidentHousingReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommissionDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommissionTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDailyTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentHousingSubtotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSpecialProductSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCreditInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentHousing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Label1.Appearance = Appearance1
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(608, 527)
        Me.Label1.TabIndex = 169
        '
        'lblInvoiceHDR
        '
        Me.lblInvoiceHDR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Left"
        Me.lblInvoiceHDR.Appearance = Appearance2
        Me.lblInvoiceHDR.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInvoiceHDR.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceHDR.Location = New System.Drawing.Point(24, 24)
        Me.lblInvoiceHDR.Name = "lblInvoiceHDR"
        Me.lblInvoiceHDR.Size = New System.Drawing.Size(264, 24)
        Me.lblInvoiceHDR.TabIndex = 193
        Me.lblInvoiceHDR.Text = "Select an Invoice"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance3.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance3
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 136)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(296, 24)
        Me.UltraLabel2.TabIndex = 194
        Me.UltraLabel2.Text = "Choose the Reports"
        '
        'cmbInvoices
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInvoices.Appearance = Appearance4
        Me.cmbInvoices.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInvoices.ButtonAppearance = Appearance5
        Me.cmbInvoices.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbInvoices.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInvoices.Location = New System.Drawing.Point(64, 56)
        Me.cmbInvoices.Name = "cmbInvoices"
        Me.cmbInvoices.Size = New System.Drawing.Size(480, 25)
        Me.cmbInvoices.TabIndex = 0
        Me.cmbInvoices.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkResidentList
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 11.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentList.Appearance = Appearance6
        Me.chkResidentList.BackColor = System.Drawing.Color.White
        Me.chkResidentList.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentList.Location = New System.Drawing.Point(72, 192)
        Me.chkResidentList.Name = "chkResidentList"
        Me.chkResidentList.Size = New System.Drawing.Size(176, 20)
        Me.chkResidentList.TabIndex = 2
        Me.chkResidentList.Text = "Resident List"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance7.Image = Global.appLockdown.My.Resources.Resources.help2_24
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance7
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(323, 479)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 199
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance8.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance8
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 11
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance9.Image = Global.appLockdown.My.Resources.Resources.printer24
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdPrint.Appearance = Appearance9
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(190, 479)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 10
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance10.Image = Global.appLockdown.My.Resources.Resources.monitor24
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdView.Appearance = Appearance10
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(57, 479)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 9
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkProductList
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 11.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductList.Appearance = Appearance11
        Me.chkProductList.BackColor = System.Drawing.Color.White
        Me.chkProductList.BackColorInternal = System.Drawing.Color.White
        Me.chkProductList.Location = New System.Drawing.Point(72, 288)
        Me.chkProductList.Name = "chkProductList"
        Me.chkProductList.Size = New System.Drawing.Size(176, 20)
        Me.chkProductList.TabIndex = 5
        Me.chkProductList.Text = "Product List"
        '
        'chkInvoice
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 11.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInvoice.Appearance = Appearance12
        Me.chkInvoice.BackColor = System.Drawing.Color.White
        Me.chkInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkInvoice.Location = New System.Drawing.Point(72, 168)
        Me.chkInvoice.Name = "chkInvoice"
        Me.chkInvoice.Size = New System.Drawing.Size(176, 20)
        Me.chkInvoice.TabIndex = 1
        Me.chkInvoice.Text = "Invoice"
        '
        'chkResidentReceipts
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 11.0!
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentReceipts.Appearance = Appearance13
        Me.chkResidentReceipts.BackColor = System.Drawing.Color.White
        Me.chkResidentReceipts.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentReceipts.Location = New System.Drawing.Point(72, 336)
        Me.chkResidentReceipts.Name = "chkResidentReceipts"
        Me.chkResidentReceipts.Size = New System.Drawing.Size(208, 20)
        Me.chkResidentReceipts.TabIndex = 7
        Me.chkResidentReceipts.Text = "Resident Receipts"
        '
        'chkGroupSales
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 11.0!
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGroupSales.Appearance = Appearance14
        Me.chkGroupSales.BackColor = System.Drawing.Color.White
        Me.chkGroupSales.BackColorInternal = System.Drawing.Color.White
        Me.chkGroupSales.Location = New System.Drawing.Point(72, 312)
        Me.chkGroupSales.Name = "chkGroupSales"
        Me.chkGroupSales.Size = New System.Drawing.Size(168, 20)
        Me.chkGroupSales.TabIndex = 6
        Me.chkGroupSales.Text = "Group Sales"
        '
        'lblExportInvoice
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance15.TextHAlignAsString = "Left"
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblExportInvoice.Appearance = Appearance15
        Me.lblExportInvoice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblExportInvoice.HotTrackAppearance = Appearance16
        Me.lblExportInvoice.Location = New System.Drawing.Point(424, 80)
        Me.lblExportInvoice.Name = "lblExportInvoice"
        Me.lblExportInvoice.Size = New System.Drawing.Size(112, 24)
        Me.lblExportInvoice.TabIndex = 246
        Me.lblExportInvoice.Text = "Export the Invoice"
        Me.lblExportInvoice.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lblLocations)
        Me.Fill_Panel.Controls.Add(Me.chkResidentHousingReceipt)
        Me.Fill_Panel.Controls.Add(Me.chkCommissionDetails)
        Me.Fill_Panel.Controls.Add(Me.chkCommissionTotals)
        Me.Fill_Panel.Controls.Add(Me.lblAllFacilities)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.optSort)
        Me.Fill_Panel.Controls.Add(Me.picResListFilter)
        Me.Fill_Panel.Controls.Add(Me.chkDailyTotals)
        Me.Fill_Panel.Controls.Add(Me.lblInvoiceReporting)
        Me.Fill_Panel.Controls.Add(Me.lblPeriodReporting)
        Me.Fill_Panel.Controls.Add(Me.lblPeriodHDR)
        Me.Fill_Panel.Controls.Add(Me.cmbQuickDates)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.dtEndDate)
        Me.Fill_Panel.Controls.Add(Me.dtStartDate)
        Me.Fill_Panel.Controls.Add(Me.chkResidentHousingSubtotals)
        Me.Fill_Panel.Controls.Add(Me.lblSaveSettings)
        Me.Fill_Panel.Controls.Add(Me.picSpecialProducts)
        Me.Fill_Panel.Controls.Add(Me.chkSpecialProductSales)
        Me.Fill_Panel.Controls.Add(Me.chkCreditInvoices)
        Me.Fill_Panel.Controls.Add(Me.chkResidentDetails)
        Me.Fill_Panel.Controls.Add(Me.chkResidentHousing)
        Me.Fill_Panel.Controls.Add(Me.chkGroupSales)
        Me.Fill_Panel.Controls.Add(Me.chkResidentReceipts)
        Me.Fill_Panel.Controls.Add(Me.chkInvoice)
        Me.Fill_Panel.Controls.Add(Me.chkProductList)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.chkResidentList)
        Me.Fill_Panel.Controls.Add(Me.cmbInvoices)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.lblInvoiceHDR)
        Me.Fill_Panel.Controls.Add(Me.lblExportInvoice)
        Me.Fill_Panel.Controls.Add(Me.Label1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(608, 527)
        Me.Fill_Panel.TabIndex = 247
        '
        'lblLocations
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance17.TextHAlignAsString = "Right"
        Appearance17.TextVAlignAsString = "Middle"
        Me.lblLocations.Appearance = Appearance17
        Me.lblLocations.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblLocations.Location = New System.Drawing.Point(534, 214)
        Me.lblLocations.Name = "lblLocations"
        Me.lblLocations.Size = New System.Drawing.Size(68, 22)
        Me.lblLocations.TabIndex = 338
        Me.lblLocations.Text = "Location 1"
        Me.lblLocations.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkResidentHousingReceipt
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 11.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentHousingReceipt.Appearance = Appearance18
        Me.chkResidentHousingReceipt.BackColor = System.Drawing.Color.White
        Me.chkResidentHousingReceipt.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentHousingReceipt.Location = New System.Drawing.Point(72, 240)
        Me.chkResidentHousingReceipt.Name = "chkResidentHousingReceipt"
        Me.chkResidentHousingReceipt.Size = New System.Drawing.Size(328, 20)
        Me.chkResidentHousingReceipt.TabIndex = 336
        Me.chkResidentHousingReceipt.Text = "Resident Housing List Receipt Number"
        '
        'chkCommissionDetails
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 11.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCommissionDetails.Appearance = Appearance19
        Me.chkCommissionDetails.BackColor = System.Drawing.Color.White
        Me.chkCommissionDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkCommissionDetails.Location = New System.Drawing.Point(320, 192)
        Me.chkCommissionDetails.Name = "chkCommissionDetails"
        Me.chkCommissionDetails.Size = New System.Drawing.Size(208, 20)
        Me.chkCommissionDetails.TabIndex = 335
        Me.chkCommissionDetails.Text = "Commission Details"
        '
        'chkCommissionTotals
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 11.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCommissionTotals.Appearance = Appearance20
        Me.chkCommissionTotals.BackColor = System.Drawing.Color.White
        Me.chkCommissionTotals.BackColorInternal = System.Drawing.Color.White
        Me.chkCommissionTotals.Location = New System.Drawing.Point(320, 168)
        Me.chkCommissionTotals.Name = "chkCommissionTotals"
        Me.chkCommissionTotals.Size = New System.Drawing.Size(208, 20)
        Me.chkCommissionTotals.TabIndex = 334
        Me.chkCommissionTotals.Text = "Commission Totals"
        '
        'lblAllFacilities
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance21.TextHAlignAsString = "Left"
        Appearance21.TextVAlignAsString = "Middle"
        Me.lblAllFacilities.Appearance = Appearance21
        Me.lblAllFacilities.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAllFacilities.HotTrackAppearance = Appearance22
        Me.lblAllFacilities.Location = New System.Drawing.Point(424, 120)
        Me.lblAllFacilities.Name = "lblAllFacilities"
        Me.lblAllFacilities.Size = New System.Drawing.Size(136, 16)
        Me.lblAllFacilities.TabIndex = 332
        Me.lblAllFacilities.Text = "All Facilities"
        Me.lblAllFacilities.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel4
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance23.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance23
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(64, 112)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel4.TabIndex = 331
        Me.UltraLabel4.Text = "Sorted By:"
        '
        'optSort
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.optSort.Appearance = Appearance24
        Me.optSort.BackColor = System.Drawing.Color.White
        Me.optSort.BackColorInternal = System.Drawing.Color.White
        Me.optSort.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optSort.CheckedIndex = 0
        ValueListItem1.DataValue = CType(0, Short)
        ValueListItem1.DisplayText = "ID"
        ValueListItem2.DataValue = CType(1, Short)
        ValueListItem2.DisplayText = "Name"
        ValueListItem3.DataValue = CType(2, Short)
        ValueListItem3.DisplayText = "Housing"
        Me.optSort.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.optSort.ItemSpacingHorizontal = 7
        Me.optSort.Location = New System.Drawing.Point(168, 112)
        Me.optSort.Name = "optSort"
        Me.optSort.Size = New System.Drawing.Size(184, 24)
        Me.optSort.TabIndex = 330
        Me.optSort.TabStop = False
        Me.optSort.Text = "ID"
        '
        'picResListFilter
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picResListFilter.Appearance = Appearance25
        Me.picResListFilter.BorderShadowColor = System.Drawing.Color.Empty
        Me.picResListFilter.Image = CType(resources.GetObject("picResListFilter.Image"), Object)
        Me.picResListFilter.Location = New System.Drawing.Point(192, 192)
        Me.picResListFilter.Name = "picResListFilter"
        Me.picResListFilter.Size = New System.Drawing.Size(24, 24)
        Me.picResListFilter.TabIndex = 329
        '
        'chkDailyTotals
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 11.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDailyTotals.Appearance = Appearance26
        Me.chkDailyTotals.BackColor = System.Drawing.Color.White
        Me.chkDailyTotals.BackColorInternal = System.Drawing.Color.White
        Me.chkDailyTotals.Location = New System.Drawing.Point(72, 384)
        Me.chkDailyTotals.Name = "chkDailyTotals"
        Me.chkDailyTotals.Size = New System.Drawing.Size(208, 20)
        Me.chkDailyTotals.TabIndex = 328
        Me.chkDailyTotals.Text = "Daily Totals"
        '
        'lblInvoiceReporting
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance27.TextHAlignAsString = "Left"
        Appearance27.TextVAlignAsString = "Middle"
        Me.lblInvoiceReporting.Appearance = Appearance27
        Me.lblInvoiceReporting.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblInvoiceReporting.HotTrackAppearance = Appearance28
        Me.lblInvoiceReporting.Location = New System.Drawing.Point(432, 32)
        Me.lblInvoiceReporting.Name = "lblInvoiceReporting"
        Me.lblInvoiceReporting.Size = New System.Drawing.Size(112, 24)
        Me.lblInvoiceReporting.TabIndex = 327
        Me.lblInvoiceReporting.Text = "Invoice Reporting"
        Me.lblInvoiceReporting.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblInvoiceReporting.Visible = False
        '
        'lblPeriodReporting
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance29.TextHAlignAsString = "Left"
        Appearance29.TextVAlignAsString = "Middle"
        Me.lblPeriodReporting.Appearance = Appearance29
        Me.lblPeriodReporting.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPeriodReporting.HotTrackAppearance = Appearance30
        Me.lblPeriodReporting.Location = New System.Drawing.Point(432, 32)
        Me.lblPeriodReporting.Name = "lblPeriodReporting"
        Me.lblPeriodReporting.Size = New System.Drawing.Size(112, 24)
        Me.lblPeriodReporting.TabIndex = 326
        Me.lblPeriodReporting.Text = "Period Reporting"
        Me.lblPeriodReporting.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblPeriodHDR
        '
        Me.lblPeriodHDR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance31.TextHAlignAsString = "Left"
        Me.lblPeriodHDR.Appearance = Appearance31
        Me.lblPeriodHDR.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPeriodHDR.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodHDR.Location = New System.Drawing.Point(24, 24)
        Me.lblPeriodHDR.Name = "lblPeriodHDR"
        Me.lblPeriodHDR.Size = New System.Drawing.Size(376, 24)
        Me.lblPeriodHDR.TabIndex = 325
        Me.lblPeriodHDR.Text = "Select the Period"
        Me.lblPeriodHDR.Visible = False
        '
        'cmbQuickDates
        '
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbQuickDates.Appearance = Appearance32
        Me.cmbQuickDates.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.SystemColors.Control
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbQuickDates.ButtonAppearance = Appearance33
        Me.cmbQuickDates.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbQuickDates.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuickDates.Location = New System.Drawing.Point(64, 56)
        Me.cmbQuickDates.Name = "cmbQuickDates"
        Me.cmbQuickDates.Size = New System.Drawing.Size(264, 22)
        Me.cmbQuickDates.TabIndex = 321
        Me.cmbQuickDates.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbQuickDates.Visible = False
        '
        'UltraLabel3
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance34.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance34
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(184, 88)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 324
        Me.UltraLabel3.Text = "to"
        Me.UltraLabel3.Visible = False
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance35
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.SystemColors.Control
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance36
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Appearance37.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance37
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(224, 88)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 323
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2008, 5, 28, 0, 0, 0, 0)
        Me.dtEndDate.Visible = False
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance38
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.SystemColors.Control
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance39
        Me.dtStartDate.DateButtons.Add(DateButton2)
        Appearance40.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance40
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(64, 88)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 322
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2008, 5, 28, 0, 0, 0, 0)
        Me.dtStartDate.Visible = False
        '
        'chkResidentHousingSubtotals
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance41.FontData.BoldAsString = "True"
        Appearance41.FontData.Name = "Arial"
        Appearance41.FontData.SizeInPoints = 11.0!
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentHousingSubtotals.Appearance = Appearance41
        Me.chkResidentHousingSubtotals.BackColor = System.Drawing.Color.White
        Me.chkResidentHousingSubtotals.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentHousingSubtotals.Location = New System.Drawing.Point(320, 216)
        Me.chkResidentHousingSubtotals.Name = "chkResidentHousingSubtotals"
        Me.chkResidentHousingSubtotals.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentHousingSubtotals.TabIndex = 320
        Me.chkResidentHousingSubtotals.Text = "Resident Housing Totals"
        '
        'lblSaveSettings
        '
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance42.TextHAlignAsString = "Left"
        Appearance42.TextVAlignAsString = "Middle"
        Me.lblSaveSettings.Appearance = Appearance42
        Me.lblSaveSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSaveSettings.HotTrackAppearance = Appearance43
        Me.lblSaveSettings.Location = New System.Drawing.Point(72, 416)
        Me.lblSaveSettings.Name = "lblSaveSettings"
        Me.lblSaveSettings.Size = New System.Drawing.Size(136, 16)
        Me.lblSaveSettings.TabIndex = 285
        Me.lblSaveSettings.Text = "Save Settings"
        Me.lblSaveSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'picSpecialProducts
        '
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picSpecialProducts.Appearance = Appearance44
        Me.picSpecialProducts.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSpecialProducts.Image = CType(resources.GetObject("picSpecialProducts.Image"), Object)
        Me.picSpecialProducts.Location = New System.Drawing.Point(504, 336)
        Me.picSpecialProducts.Name = "picSpecialProducts"
        Me.picSpecialProducts.Size = New System.Drawing.Size(24, 24)
        Me.picSpecialProducts.TabIndex = 284
        '
        'chkSpecialProductSales
        '
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance45.FontData.BoldAsString = "True"
        Appearance45.FontData.Name = "Arial"
        Appearance45.FontData.SizeInPoints = 11.0!
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSpecialProductSales.Appearance = Appearance45
        Me.chkSpecialProductSales.BackColor = System.Drawing.Color.White
        Me.chkSpecialProductSales.BackColorInternal = System.Drawing.Color.White
        Me.chkSpecialProductSales.Location = New System.Drawing.Point(320, 336)
        Me.chkSpecialProductSales.Name = "chkSpecialProductSales"
        Me.chkSpecialProductSales.Size = New System.Drawing.Size(184, 20)
        Me.chkSpecialProductSales.TabIndex = 248
        Me.chkSpecialProductSales.Text = "Special Product Sales"
        '
        'chkCreditInvoices
        '
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance46.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance46.FontData.BoldAsString = "True"
        Appearance46.FontData.Name = "Arial"
        Appearance46.FontData.SizeInPoints = 11.0!
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCreditInvoices.Appearance = Appearance46
        Me.chkCreditInvoices.BackColor = System.Drawing.Color.White
        Me.chkCreditInvoices.BackColorInternal = System.Drawing.Color.White
        Me.chkCreditInvoices.Location = New System.Drawing.Point(72, 360)
        Me.chkCreditInvoices.Name = "chkCreditInvoices"
        Me.chkCreditInvoices.Size = New System.Drawing.Size(208, 20)
        Me.chkCreditInvoices.TabIndex = 8
        Me.chkCreditInvoices.Text = "Credit Invoices"
        '
        'chkResidentDetails
        '
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.FontData.Name = "Arial"
        Appearance47.FontData.SizeInPoints = 11.0!
        Appearance47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentDetails.Appearance = Appearance47
        Me.chkResidentDetails.BackColor = System.Drawing.Color.White
        Me.chkResidentDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentDetails.Location = New System.Drawing.Point(72, 264)
        Me.chkResidentDetails.Name = "chkResidentDetails"
        Me.chkResidentDetails.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentDetails.TabIndex = 4
        Me.chkResidentDetails.Text = "Resident Details"
        '
        'chkResidentHousing
        '
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance48.FontData.BoldAsString = "True"
        Appearance48.FontData.Name = "Arial"
        Appearance48.FontData.SizeInPoints = 11.0!
        Appearance48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentHousing.Appearance = Appearance48
        Me.chkResidentHousing.BackColor = System.Drawing.Color.White
        Me.chkResidentHousing.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentHousing.Location = New System.Drawing.Point(72, 216)
        Me.chkResidentHousing.Name = "chkResidentHousing"
        Me.chkResidentHousing.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentHousing.TabIndex = 3
        Me.chkResidentHousing.Text = "Resident Housing List"
        '
        'ucInvoicePrinting
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucInvoicePrinting"
        Me.Size = New System.Drawing.Size(608, 527)
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.chkResidentHousingReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommissionDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommissionTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDailyTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentHousingSubtotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSpecialProductSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCreditInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentHousing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblLocations As Infragistics.Win.Misc.UltraLabel

End Class
