<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBondPrinting
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind1 As appLockdown.ucAccountFind
    Friend WithEvents chkBalanceDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBalance As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkChecks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCheckPostings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents chkCollections As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBondSweeps As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllBondsPaid As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBondSheet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents tmTo As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents tmFrom As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents chkDailyPaymentSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOutstandingBonds As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblAllAgencies As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkBondsWithPaymentsReceived As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBondsmanTotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllBondsWithPayments As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllBondAgencyPayments As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBondPaymentDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUnremittedBonds As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.chkBalanceDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkBalance = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.chkChecks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.chkUnremittedBonds = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBondPaymentDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllBondAgencyPayments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllBondsWithPayments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBondsmanTotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBondsWithPaymentsReceived = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOutstandingBonds = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDailyPaymentSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblAllAgencies = New Infragistics.Win.Misc.UltraLabel()
        Me.tmTo = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.tmFrom = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.chkBondSheet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllBondsPaid = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBondSweeps = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCollections = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkCheckPostings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.chkBalanceDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.chkUnremittedBonds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllBondAgencyPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllBondsWithPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondsmanTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondsWithPaymentsReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOutstandingBonds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDailyPaymentSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllBondsPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondSweeps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCollections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheckPostings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkBalanceDetails
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Arial"
        Appearance37.FontData.SizeInPoints = 11.0!
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBalanceDetails.Appearance = Appearance37
        Me.chkBalanceDetails.BackColor = System.Drawing.Color.White
        Me.chkBalanceDetails.Location = New System.Drawing.Point(80, 192)
        Me.chkBalanceDetails.Name = "chkBalanceDetails"
        Me.chkBalanceDetails.Size = New System.Drawing.Size(248, 20)
        Me.chkBalanceDetails.TabIndex = 5
        Me.chkBalanceDetails.Text = "Balance Details"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance78.BackColor = System.Drawing.Color.White
        Appearance78.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance78.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance78.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance78
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(40, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(376, 24)
        Me.UltraLabel5.TabIndex = 222
        Me.UltraLabel5.Text = "Select the Bond Agency"
        '
        'chkBalance
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 11.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBalance.Appearance = Appearance28
        Me.chkBalance.BackColor = System.Drawing.Color.White
        Me.chkBalance.Location = New System.Drawing.Point(80, 168)
        Me.chkBalance.Name = "chkBalance"
        Me.chkBalance.Size = New System.Drawing.Size(248, 20)
        Me.chkBalance.TabIndex = 4
        Me.chkBalance.Text = "Balance"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance82.BackColor = System.Drawing.Color.White
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance82.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance82.Image = My.Resources.Resources.monitor24
        Appearance82.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = Appearance82
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(57, 479)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 29
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance33.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance33.Image = My.Resources.Resources.help2_24
        Appearance33.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance33
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(323, 479)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 219
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance34.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance34.Image = My.Resources.Resources.delete24
        Appearance34.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance34
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 31
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance83.BackColor = System.Drawing.Color.White
        Appearance83.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance83.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance83.Image = My.Resources.Resources.printer24
        Appearance83.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance83
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(190, 479)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 30
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance88.BackColor = System.Drawing.Color.White
        Appearance88.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance88.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance88
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel1.TabIndex = 9
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance87.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = Appearance87
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.SystemColors.Control
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance31
        Me.UcAccountFind1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = False
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.ExcludeGiftCardFund = False
        Me.UcAccountFind1.ExcludeMergedAccounts = False
        Me.UcAccountFind1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(80, 48)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowBondSiteFunds = True
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = False
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = True
        Me.UcAccountFind1.ShowResidents = False
        Me.UcAccountFind1.ShowSiteFunds = False
        Me.UcAccountFind1.Size = New System.Drawing.Size(360, 22)
        Me.UcAccountFind1.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.UcAccountFind1.TabIndex = 0
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkChecks
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 11.0!
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkChecks.Appearance = Appearance29
        Me.chkChecks.BackColor = System.Drawing.Color.White
        Me.chkChecks.Location = New System.Drawing.Point(80, 240)
        Me.chkChecks.Name = "chkChecks"
        Me.chkChecks.Size = New System.Drawing.Size(248, 20)
        Me.chkChecks.TabIndex = 7
        Me.chkChecks.Text = "Checks Written"
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.chkUnremittedBonds)
        Me.Fill_Panel.Controls.Add(Me.chkBondPaymentDetails)
        Me.Fill_Panel.Controls.Add(Me.chkAllBondAgencyPayments)
        Me.Fill_Panel.Controls.Add(Me.chkAllBondsWithPayments)
        Me.Fill_Panel.Controls.Add(Me.chkBondsmanTotals)
        Me.Fill_Panel.Controls.Add(Me.chkBondsWithPaymentsReceived)
        Me.Fill_Panel.Controls.Add(Me.chkOutstandingBonds)
        Me.Fill_Panel.Controls.Add(Me.chkDailyPaymentSummary)
        Me.Fill_Panel.Controls.Add(Me.lblAllAgencies)
        Me.Fill_Panel.Controls.Add(Me.tmTo)
        Me.Fill_Panel.Controls.Add(Me.tmFrom)
        Me.Fill_Panel.Controls.Add(Me.chkBondSheet)
        Me.Fill_Panel.Controls.Add(Me.chkAllBondsPaid)
        Me.Fill_Panel.Controls.Add(Me.chkBondSweeps)
        Me.Fill_Panel.Controls.Add(Me.chkCollections)
        Me.Fill_Panel.Controls.Add(Me.dtEndDate)
        Me.Fill_Panel.Controls.Add(Me.dtStartDate)
        Me.Fill_Panel.Controls.Add(Me.chkCheckPostings)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.chkChecks)
        Me.Fill_Panel.Controls.Add(Me.UcAccountFind1)
        Me.Fill_Panel.Controls.Add(Me.chkBalanceDetails)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.chkBalance)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(608, 527)
        Me.Fill_Panel.TabIndex = 229
        '
        'chkUnremittedBonds
        '
        Appearance85.BackColor = System.Drawing.Color.White
        Appearance85.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance85.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance85.FontData.BoldAsString = "True"
        Appearance85.FontData.Name = "Arial"
        Appearance85.FontData.SizeInPoints = 11.0!
        Appearance85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkUnremittedBonds.Appearance = Appearance85
        Me.chkUnremittedBonds.BackColor = System.Drawing.Color.White
        Me.chkUnremittedBonds.Location = New System.Drawing.Point(312, 240)
        Me.chkUnremittedBonds.Name = "chkUnremittedBonds"
        Me.chkUnremittedBonds.Size = New System.Drawing.Size(240, 20)
        Me.chkUnremittedBonds.TabIndex = 1021
        Me.chkUnremittedBonds.Text = "Unremitted Bonds"
        '
        'chkBondPaymentDetails
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBondPaymentDetails.Appearance = Appearance21
        Me.chkBondPaymentDetails.BackColor = System.Drawing.Color.White
        Me.chkBondPaymentDetails.Location = New System.Drawing.Point(312, 216)
        Me.chkBondPaymentDetails.Name = "chkBondPaymentDetails"
        Me.chkBondPaymentDetails.Size = New System.Drawing.Size(272, 20)
        Me.chkBondPaymentDetails.TabIndex = 1020
        Me.chkBondPaymentDetails.Text = "Bond Payment Details"
        '
        'chkAllBondAgencyPayments
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 11.0!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllBondAgencyPayments.Appearance = Appearance2
        Me.chkAllBondAgencyPayments.BackColor = System.Drawing.Color.White
        Me.chkAllBondAgencyPayments.Location = New System.Drawing.Point(80, 432)
        Me.chkAllBondAgencyPayments.Name = "chkAllBondAgencyPayments"
        Me.chkAllBondAgencyPayments.Size = New System.Drawing.Size(296, 20)
        Me.chkAllBondAgencyPayments.TabIndex = 1019
        Me.chkAllBondAgencyPayments.Text = "All Bond Agency Payments by Period"
        '
        'chkAllBondsWithPayments
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 11.0!
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllBondsWithPayments.Appearance = Appearance3
        Me.chkAllBondsWithPayments.BackColor = System.Drawing.Color.White
        Me.chkAllBondsWithPayments.Location = New System.Drawing.Point(80, 408)
        Me.chkAllBondsWithPayments.Name = "chkAllBondsWithPayments"
        Me.chkAllBondsWithPayments.Size = New System.Drawing.Size(240, 20)
        Me.chkAllBondsWithPayments.TabIndex = 1018
        Me.chkAllBondsWithPayments.Text = "All Bonds with Payments"
        '
        'chkBondsmanTotals
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 11.0!
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBondsmanTotals.Appearance = Appearance4
        Me.chkBondsmanTotals.BackColor = System.Drawing.Color.White
        Me.chkBondsmanTotals.Location = New System.Drawing.Point(80, 384)
        Me.chkBondsmanTotals.Name = "chkBondsmanTotals"
        Me.chkBondsmanTotals.Size = New System.Drawing.Size(240, 20)
        Me.chkBondsmanTotals.TabIndex = 1017
        Me.chkBondsmanTotals.Text = "Bondsman Totals"
        '
        'chkBondsWithPaymentsReceived
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBondsWithPaymentsReceived.Appearance = Appearance5
        Me.chkBondsWithPaymentsReceived.BackColor = System.Drawing.Color.White
        Me.chkBondsWithPaymentsReceived.Location = New System.Drawing.Point(312, 192)
        Me.chkBondsWithPaymentsReceived.Name = "chkBondsWithPaymentsReceived"
        Me.chkBondsWithPaymentsReceived.Size = New System.Drawing.Size(272, 20)
        Me.chkBondsWithPaymentsReceived.TabIndex = 1016
        Me.chkBondsWithPaymentsReceived.Text = "Bonds With Payments Received"
        '
        'chkOutstandingBonds
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 11.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOutstandingBonds.Appearance = Appearance6
        Me.chkOutstandingBonds.BackColor = System.Drawing.Color.White
        Me.chkOutstandingBonds.Location = New System.Drawing.Point(80, 360)
        Me.chkOutstandingBonds.Name = "chkOutstandingBonds"
        Me.chkOutstandingBonds.Size = New System.Drawing.Size(240, 20)
        Me.chkOutstandingBonds.TabIndex = 1015
        Me.chkOutstandingBonds.Text = "Outstanding Bonds"
        '
        'chkDailyPaymentSummary
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 11.0!
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDailyPaymentSummary.Appearance = Appearance7
        Me.chkDailyPaymentSummary.BackColor = System.Drawing.Color.White
        Me.chkDailyPaymentSummary.Location = New System.Drawing.Point(80, 336)
        Me.chkDailyPaymentSummary.Name = "chkDailyPaymentSummary"
        Me.chkDailyPaymentSummary.Size = New System.Drawing.Size(208, 20)
        Me.chkDailyPaymentSummary.TabIndex = 1014
        Me.chkDailyPaymentSummary.Text = "Daily Payment Summary"
        '
        'lblAllAgencies
        '
        Me.lblAllAgencies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance89.BackColor = System.Drawing.Color.White
        Appearance89.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance89.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance89.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance89.TextHAlignAsString = "Left"
        Me.lblAllAgencies.Appearance = Appearance89
        Me.lblAllAgencies.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAllAgencies.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllAgencies.Location = New System.Drawing.Point(48, 304)
        Me.lblAllAgencies.Name = "lblAllAgencies"
        Me.lblAllAgencies.Size = New System.Drawing.Size(376, 24)
        Me.lblAllAgencies.TabIndex = 1013
        Me.lblAllAgencies.Text = "All Agencies"
        '
        'tmTo
        '
        Me.tmTo.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTime
        Me.tmTo.InputMask = "{LOC}hh:mm tt"
        Me.tmTo.Location = New System.Drawing.Point(376, 104)
        Me.tmTo.Name = "tmTo"
        Me.tmTo.NonAutoSizeHeight = 20
        Me.tmTo.Size = New System.Drawing.Size(80, 22)
        Me.tmTo.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmTo.TabIndex = 1012
        Me.tmTo.Text = "11:59 PM"
        '
        'tmFrom
        '
        Me.tmFrom.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTime
        Me.tmFrom.InputMask = "{LOC}hh:mm tt"
        Me.tmFrom.Location = New System.Drawing.Point(232, 104)
        Me.tmFrom.Name = "tmFrom"
        Me.tmFrom.NonAutoSizeHeight = 20
        Me.tmFrom.Size = New System.Drawing.Size(80, 22)
        Me.tmFrom.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmFrom.TabIndex = 1011
        Me.tmFrom.Text = "12:00 AM"
        '
        'chkBondSheet
        '
        Appearance90.BackColor = System.Drawing.Color.White
        Appearance90.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance90.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance90.FontData.BoldAsString = "True"
        Appearance90.FontData.Name = "Arial"
        Appearance90.FontData.SizeInPoints = 11.0!
        Appearance90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBondSheet.Appearance = Appearance90
        Me.chkBondSheet.BackColor = System.Drawing.Color.White
        Me.chkBondSheet.Location = New System.Drawing.Point(312, 168)
        Me.chkBondSheet.Name = "chkBondSheet"
        Me.chkBondSheet.Size = New System.Drawing.Size(240, 20)
        Me.chkBondSheet.TabIndex = 234
        Me.chkBondSheet.Text = "Alternate All Bonds Paid"
        '
        'chkAllBondsPaid
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 11.0!
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllBondsPaid.Appearance = Appearance13
        Me.chkAllBondsPaid.BackColor = System.Drawing.Color.White
        Me.chkAllBondsPaid.Location = New System.Drawing.Point(312, 144)
        Me.chkAllBondsPaid.Name = "chkAllBondsPaid"
        Me.chkAllBondsPaid.Size = New System.Drawing.Size(240, 20)
        Me.chkAllBondsPaid.TabIndex = 233
        Me.chkAllBondsPaid.Text = "All Bonds Paid"
        '
        'chkBondSweeps
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.FontData.SizeInPoints = 11.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBondSweeps.Appearance = Appearance8
        Me.chkBondSweeps.BackColor = System.Drawing.Color.White
        Me.chkBondSweeps.Location = New System.Drawing.Point(80, 144)
        Me.chkBondSweeps.Name = "chkBondSweeps"
        Me.chkBondSweeps.Size = New System.Drawing.Size(240, 20)
        Me.chkBondSweeps.TabIndex = 3
        Me.chkBondSweeps.Text = "Bond Agency Payments"
        '
        'chkCollections
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 11.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCollections.Appearance = Appearance11
        Me.chkCollections.BackColor = System.Drawing.Color.White
        Me.chkCollections.Location = New System.Drawing.Point(80, 264)
        Me.chkCollections.Name = "chkCollections"
        Me.chkCollections.Size = New System.Drawing.Size(192, 20)
        Me.chkCollections.TabIndex = 8
        Me.chkCollections.Text = "Resident Collections"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance91.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance91
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.SystemColors.Control
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance14
        Me.dtEndDate.DateButtons.Add(DateButton2)
        Appearance17.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance17
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(352, 80)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 2
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance9
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.SystemColors.Control
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance10
        Me.dtStartDate.DateButtons.Add(DateButton3)
        Appearance30.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance30
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(208, 80)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 1
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'chkCheckPostings
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 11.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCheckPostings.Appearance = Appearance12
        Me.chkCheckPostings.BackColor = System.Drawing.Color.White
        Me.chkCheckPostings.Location = New System.Drawing.Point(80, 216)
        Me.chkCheckPostings.Name = "chkCheckPostings"
        Me.chkCheckPostings.Size = New System.Drawing.Size(248, 20)
        Me.chkCheckPostings.TabIndex = 6
        Me.chkCheckPostings.Text = "Check Postings"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance32.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance32
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(320, 80)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(36, 24)
        Me.UltraLabel4.TabIndex = 231
        Me.UltraLabel4.Text = "to"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance39.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance39
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(40, 80)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(296, 24)
        Me.UltraLabel3.TabIndex = 230
        Me.UltraLabel3.Text = "Period Reports"
        '
        'ucBondPrinting
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucBondPrinting"
        Me.Size = New System.Drawing.Size(608, 527)
        CType(Me.chkBalanceDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChecks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.chkUnremittedBonds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllBondAgencyPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllBondsWithPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondsmanTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondsWithPaymentsReceived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOutstandingBonds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDailyPaymentSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllBondsPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondSweeps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCollections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheckPostings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
