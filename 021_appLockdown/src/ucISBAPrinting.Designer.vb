<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucISBAPrinting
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.chkResBalanceForDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFundSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBalancing21 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllMoneyReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllDisbursements = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.tmTo = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.tmFrom = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkForm380 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCAR1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.chkResBalanceForDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFundSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalancing21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllMoneyReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllDisbursements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkForm380, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance1.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance1
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(40, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(376, 24)
        Me.UltraLabel5.TabIndex = 236
        Me.UltraLabel5.Text = "Select the Period"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.Resources.monitor24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = Appearance2
        Me.cmdView.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(57, 520)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 22
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = My.Resources.Resources.help2_24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance3
        Me.cmdHelp.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(323, 520)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 233
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = My.Resources.Resources.delete24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance4
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 520)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 25
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = My.Resources.Resources.printer24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance5
        Me.cmdPrint.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(190, 520)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 23
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance6.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance6
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(40, 88)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(224, 24)
        Me.UltraLabel2.TabIndex = 230
        Me.UltraLabel2.Text = "Choose the Reports"
        '
        'UltraLabel1
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 568)
        Me.UltraLabel1.TabIndex = 239
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance8
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.SystemColors.Control
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance9
        Me.dtStartDate.DateButtons.Add(DateButton1)
        Appearance10.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance10
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(80, 40)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 0
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance11
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.SystemColors.Control
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance12
        Me.dtEndDate.DateButtons.Add(DateButton2)
        Appearance13.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance13
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(240, 40)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 1
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'UltraLabel3
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance14.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance14
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(200, 40)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 271
        Me.UltraLabel3.Text = "to"
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.chkResBalanceForDate)
        Me.Fill_Panel.Controls.Add(Me.chkFundSummary)
        Me.Fill_Panel.Controls.Add(Me.chkBalancing21)
        Me.Fill_Panel.Controls.Add(Me.chkAllMoneyReceipts)
        Me.Fill_Panel.Controls.Add(Me.chkAllDisbursements)
        Me.Fill_Panel.Controls.Add(Me.tmTo)
        Me.Fill_Panel.Controls.Add(Me.tmFrom)
        Me.Fill_Panel.Controls.Add(Me.cmbBankAccount)
        Me.Fill_Panel.Controls.Add(Me.chkForm380)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.dtEndDate)
        Me.Fill_Panel.Controls.Add(Me.dtStartDate)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.chkCAR1)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(608, 568)
        Me.Fill_Panel.TabIndex = 272
        '
        'chkResBalanceForDate
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResBalanceForDate.Appearance = Appearance15
        Me.chkResBalanceForDate.BackColor = System.Drawing.Color.White
        Me.chkResBalanceForDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResBalanceForDate.Location = New System.Drawing.Point(64, 272)
        Me.chkResBalanceForDate.Name = "chkResBalanceForDate"
        Me.chkResBalanceForDate.Size = New System.Drawing.Size(248, 20)
        Me.chkResBalanceForDate.TabIndex = 1015
        Me.chkResBalanceForDate.Text = "Resident Balances"
        '
        'chkFundSummary
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 11.0!
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFundSummary.Appearance = Appearance16
        Me.chkFundSummary.BackColor = System.Drawing.Color.White
        Me.chkFundSummary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFundSummary.Location = New System.Drawing.Point(64, 248)
        Me.chkFundSummary.Name = "chkFundSummary"
        Me.chkFundSummary.Size = New System.Drawing.Size(248, 20)
        Me.chkFundSummary.TabIndex = 1014
        Me.chkFundSummary.Text = "Fund Income Summary"
        '
        'chkBalancing21
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 11.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBalancing21.Appearance = Appearance17
        Me.chkBalancing21.BackColor = System.Drawing.Color.White
        Me.chkBalancing21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBalancing21.Location = New System.Drawing.Point(64, 224)
        Me.chkBalancing21.Name = "chkBalancing21"
        Me.chkBalancing21.Size = New System.Drawing.Size(248, 20)
        Me.chkBalancing21.TabIndex = 1013
        Me.chkBalancing21.Text = "Balancing Form 21"
        '
        'chkAllMoneyReceipts
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 11.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllMoneyReceipts.Appearance = Appearance18
        Me.chkAllMoneyReceipts.BackColor = System.Drawing.Color.White
        Me.chkAllMoneyReceipts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllMoneyReceipts.Location = New System.Drawing.Point(64, 200)
        Me.chkAllMoneyReceipts.Name = "chkAllMoneyReceipts"
        Me.chkAllMoneyReceipts.Size = New System.Drawing.Size(248, 20)
        Me.chkAllMoneyReceipts.TabIndex = 1012
        Me.chkAllMoneyReceipts.Text = "All Money Receipts"
        '
        'chkAllDisbursements
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 11.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllDisbursements.Appearance = Appearance19
        Me.chkAllDisbursements.BackColor = System.Drawing.Color.White
        Me.chkAllDisbursements.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllDisbursements.Location = New System.Drawing.Point(64, 176)
        Me.chkAllDisbursements.Name = "chkAllDisbursements"
        Me.chkAllDisbursements.Size = New System.Drawing.Size(248, 20)
        Me.chkAllDisbursements.TabIndex = 1011
        Me.chkAllDisbursements.Text = "All Disbursements"
        '
        'tmTo
        '
        Me.tmTo.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.tmTo.InputMask = "{LOC}hh:mm tt"
        Me.tmTo.Location = New System.Drawing.Point(264, 64)
        Me.tmTo.Name = "tmTo"
        Me.tmTo.NonAutoSizeHeight = 20
        Me.tmTo.Size = New System.Drawing.Size(80, 22)
        Me.tmTo.SpinButtonDisplayStyle = CType(2, Infragistics.Win.SpinButtonDisplayStyle)
        Me.tmTo.TabIndex = 1010
        Me.tmTo.Text = "11:59 PM"
        '
        'tmFrom
        '
        Me.tmFrom.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.tmFrom.InputMask = "{LOC}hh:mm tt"
        Me.tmFrom.Location = New System.Drawing.Point(104, 64)
        Me.tmFrom.Name = "tmFrom"
        Me.tmFrom.NonAutoSizeHeight = 20
        Me.tmFrom.Size = New System.Drawing.Size(80, 22)
        Me.tmFrom.SpinButtonDisplayStyle = CType(2, Infragistics.Win.SpinButtonDisplayStyle)
        Me.tmFrom.TabIndex = 1009
        Me.tmFrom.Text = "12:00 AM"
        '
        'cmbBankAccount
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance20
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBankAccount.ButtonAppearance = Appearance21
        Me.cmbBankAccount.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(376, 40)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 274
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbBankAccount.Visible = False
        '
        'chkForm380
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 11.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkForm380.Appearance = Appearance22
        Me.chkForm380.BackColor = System.Drawing.Color.White
        Me.chkForm380.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkForm380.Location = New System.Drawing.Point(64, 128)
        Me.chkForm380.Name = "chkForm380"
        Me.chkForm380.Size = New System.Drawing.Size(264, 20)
        Me.chkForm380.TabIndex = 6
        Me.chkForm380.Text = "Form 380"
        '
        'chkCAR1
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 11.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCAR1.Appearance = Appearance23
        Me.chkCAR1.BackColor = System.Drawing.Color.White
        Me.chkCAR1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCAR1.Location = New System.Drawing.Point(64, 152)
        Me.chkCAR1.Name = "chkCAR1"
        Me.chkCAR1.Size = New System.Drawing.Size(248, 20)
        Me.chkCAR1.TabIndex = 4
        Me.chkCAR1.Text = "Form CAR-1"
        '
        'ucISBAPrinting
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucISBAPrinting"
        Me.Size = New System.Drawing.Size(608, 568)
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.chkResBalanceForDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFundSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalancing21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllMoneyReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllDisbursements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkForm380, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents tmFrom As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents tmTo As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents chkForm380 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCAR1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllDisbursements As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllMoneyReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBalancing21 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFundSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResBalanceForDate As Infragistics.Win.UltraWinEditors.UltraCheckEditor

End Class
