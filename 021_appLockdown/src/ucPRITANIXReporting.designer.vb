<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPRITANIXReporting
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.chkGLReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCheckRegister = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCashDisbursement = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCashReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCommissaryDailySales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbQuickDates = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkCommissaryTotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDorm = New System.Windows.Forms.TextBox()
        Me.txtGLAcctFilter = New System.Windows.Forms.TextBox()
        Me.chkMoneyReceiptsDaily = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInmateTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.tmTo = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.tmFrom = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.chkCommissaryAdjustments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPhoneCardsSold = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPRITANIXView = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.chkPRITANIXViewSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPositivePay = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMoneyReceiptsDailySubtotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.chkGLReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheckRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashDisbursement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommissaryDailySales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommissaryTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyReceiptsDaily, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInmateTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommissaryAdjustments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPhoneCardsSold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPRITANIXView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPRITANIXViewSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPositivePay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyReceiptsDailySubtotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 552)
        Me.UltraLabel1.TabIndex = 283
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(56, 488)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 284
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(320, 488)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 286
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = My.Resources.Resources.printer24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance4
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(184, 488)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 285
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkGLReport
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGLReport.Appearance = Appearance5
        Me.chkGLReport.BackColor = System.Drawing.Color.White
        Me.chkGLReport.Location = New System.Drawing.Point(64, 160)
        Me.chkGLReport.Name = "chkGLReport"
        Me.chkGLReport.Size = New System.Drawing.Size(336, 20)
        Me.chkGLReport.TabIndex = 289
        Me.chkGLReport.Text = "GL Report for (Enter Partial or Full GL Acct)"
        '
        'UltraLabel3
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance6.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance6
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(176, 80)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 292
        Me.UltraLabel3.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance7
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.SystemColors.Control
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance8
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Appearance9.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance9
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(216, 80)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 288
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance10
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.SystemColors.Control
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance11
        Me.dtStartDate.DateButtons.Add(DateButton2)
        Appearance12.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance12
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(56, 80)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 287
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance13.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance13
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(376, 24)
        Me.UltraLabel5.TabIndex = 291
        Me.UltraLabel5.Text = "Select the Period"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance14.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance14
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 136)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(224, 24)
        Me.UltraLabel2.TabIndex = 290
        Me.UltraLabel2.Text = "Choose the Reports"
        '
        'chkCheckRegister
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCheckRegister.Appearance = Appearance15
        Me.chkCheckRegister.BackColor = System.Drawing.Color.White
        Me.chkCheckRegister.Location = New System.Drawing.Point(64, 184)
        Me.chkCheckRegister.Name = "chkCheckRegister"
        Me.chkCheckRegister.Size = New System.Drawing.Size(248, 20)
        Me.chkCheckRegister.TabIndex = 294
        Me.chkCheckRegister.Text = "Check Register Report"
        '
        'chkCashDisbursement
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 11.0!
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCashDisbursement.Appearance = Appearance16
        Me.chkCashDisbursement.BackColor = System.Drawing.Color.White
        Me.chkCashDisbursement.Location = New System.Drawing.Point(64, 208)
        Me.chkCashDisbursement.Name = "chkCashDisbursement"
        Me.chkCashDisbursement.Size = New System.Drawing.Size(248, 20)
        Me.chkCashDisbursement.TabIndex = 295
        Me.chkCashDisbursement.Text = "Cash Drawer Disbursements"
        '
        'chkCashReport
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 11.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCashReport.Appearance = Appearance17
        Me.chkCashReport.BackColor = System.Drawing.Color.White
        Me.chkCashReport.Location = New System.Drawing.Point(64, 232)
        Me.chkCashReport.Name = "chkCashReport"
        Me.chkCashReport.Size = New System.Drawing.Size(248, 20)
        Me.chkCashReport.TabIndex = 296
        Me.chkCashReport.Text = "Cash Report"
        '
        'chkCommissaryDailySales
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 11.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCommissaryDailySales.Appearance = Appearance18
        Me.chkCommissaryDailySales.BackColor = System.Drawing.Color.White
        Me.chkCommissaryDailySales.Location = New System.Drawing.Point(64, 304)
        Me.chkCommissaryDailySales.Name = "chkCommissaryDailySales"
        Me.chkCommissaryDailySales.Size = New System.Drawing.Size(264, 20)
        Me.chkCommissaryDailySales.TabIndex = 297
        Me.chkCommissaryDailySales.Text = "Commissary Daily Sales Report"
        '
        'cmbQuickDates
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbQuickDates.Appearance = Appearance19
        Me.cmbQuickDates.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbQuickDates.ButtonAppearance = Appearance20
        Me.cmbQuickDates.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbQuickDates.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuickDates.Location = New System.Drawing.Point(56, 48)
        Me.cmbQuickDates.Name = "cmbQuickDates"
        Me.cmbQuickDates.Size = New System.Drawing.Size(264, 22)
        Me.cmbQuickDates.TabIndex = 298
        Me.cmbQuickDates.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkCommissaryTotals
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCommissaryTotals.Appearance = Appearance21
        Me.chkCommissaryTotals.BackColor = System.Drawing.Color.White
        Me.chkCommissaryTotals.Location = New System.Drawing.Point(64, 328)
        Me.chkCommissaryTotals.Name = "chkCommissaryTotals"
        Me.chkCommissaryTotals.Size = New System.Drawing.Size(248, 20)
        Me.chkCommissaryTotals.TabIndex = 299
        Me.chkCommissaryTotals.Text = "Commissary Totals for Dorm "
        '
        'txtDorm
        '
        Me.txtDorm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDorm.Location = New System.Drawing.Point(296, 328)
        Me.txtDorm.Name = "txtDorm"
        Me.txtDorm.Size = New System.Drawing.Size(80, 20)
        Me.txtDorm.TabIndex = 300
        '
        'txtGLAcctFilter
        '
        Me.txtGLAcctFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGLAcctFilter.Location = New System.Drawing.Point(400, 160)
        Me.txtGLAcctFilter.Name = "txtGLAcctFilter"
        Me.txtGLAcctFilter.Size = New System.Drawing.Size(160, 20)
        Me.txtGLAcctFilter.TabIndex = 301
        '
        'chkMoneyReceiptsDaily
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 11.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMoneyReceiptsDaily.Appearance = Appearance22
        Me.chkMoneyReceiptsDaily.BackColor = System.Drawing.Color.White
        Me.chkMoneyReceiptsDaily.Location = New System.Drawing.Point(64, 256)
        Me.chkMoneyReceiptsDaily.Name = "chkMoneyReceiptsDaily"
        Me.chkMoneyReceiptsDaily.Size = New System.Drawing.Size(328, 20)
        Me.chkMoneyReceiptsDaily.TabIndex = 302
        Me.chkMoneyReceiptsDaily.Text = "Cash Report Details w/ Daily Subtotals"
        '
        'chkInmateTransactions
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 11.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInmateTransactions.Appearance = Appearance23
        Me.chkInmateTransactions.BackColor = System.Drawing.Color.White
        Me.chkInmateTransactions.Location = New System.Drawing.Point(64, 352)
        Me.chkInmateTransactions.Name = "chkInmateTransactions"
        Me.chkInmateTransactions.Size = New System.Drawing.Size(248, 20)
        Me.chkInmateTransactions.TabIndex = 303
        Me.chkInmateTransactions.Text = "Inmate Transactions"
        '
        'tmTo
        '
        Me.tmTo.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmTo.InputMask = "{LOC}hh:mm:ss tt"
        Me.tmTo.Location = New System.Drawing.Point(224, 104)
        Me.tmTo.Name = "tmTo"
        Me.tmTo.NonAutoSizeHeight = 20
        Me.tmTo.Size = New System.Drawing.Size(96, 20)
        Me.tmTo.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmTo.TabIndex = 1012
        Me.tmTo.Text = "11:59:59 PM"
        '
        'tmFrom
        '
        Me.tmFrom.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmFrom.InputMask = "{LOC}hh:mm:ss tt"
        Me.tmFrom.Location = New System.Drawing.Point(64, 104)
        Me.tmFrom.Name = "tmFrom"
        Me.tmFrom.NonAutoSizeHeight = 20
        Me.tmFrom.Size = New System.Drawing.Size(96, 20)
        Me.tmFrom.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmFrom.TabIndex = 1011
        Me.tmFrom.Text = "12:00:00 AM"
        '
        'chkCommissaryAdjustments
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 11.0!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCommissaryAdjustments.Appearance = Appearance24
        Me.chkCommissaryAdjustments.BackColor = System.Drawing.Color.White
        Me.chkCommissaryAdjustments.Location = New System.Drawing.Point(64, 376)
        Me.chkCommissaryAdjustments.Name = "chkCommissaryAdjustments"
        Me.chkCommissaryAdjustments.Size = New System.Drawing.Size(248, 20)
        Me.chkCommissaryAdjustments.TabIndex = 1013
        Me.chkCommissaryAdjustments.Text = "Commissary Adjustments"
        '
        'chkPhoneCardsSold
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 11.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPhoneCardsSold.Appearance = Appearance25
        Me.chkPhoneCardsSold.BackColor = System.Drawing.Color.White
        Me.chkPhoneCardsSold.Location = New System.Drawing.Point(64, 400)
        Me.chkPhoneCardsSold.Name = "chkPhoneCardsSold"
        Me.chkPhoneCardsSold.Size = New System.Drawing.Size(248, 20)
        Me.chkPhoneCardsSold.TabIndex = 1014
        Me.chkPhoneCardsSold.Text = "Phone Cards Sold"
        '
        'chkPRITANIXView
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 11.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPRITANIXView.Appearance = Appearance26
        Me.chkPRITANIXView.BackColor = System.Drawing.Color.White
        Me.chkPRITANIXView.Location = New System.Drawing.Point(64, 424)
        Me.chkPRITANIXView.Name = "chkPRITANIXView"
        Me.chkPRITANIXView.Size = New System.Drawing.Size(248, 20)
        Me.chkPRITANIXView.TabIndex = 1015
        Me.chkPRITANIXView.Text = "PRITANIX View"
        '
        'txtLocation
        '
        Me.txtLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocation.Location = New System.Drawing.Point(312, 304)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(80, 20)
        Me.txtLocation.TabIndex = 1016
        '
        'chkPRITANIXViewSummary
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 11.0!
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPRITANIXViewSummary.Appearance = Appearance27
        Me.chkPRITANIXViewSummary.BackColor = System.Drawing.Color.White
        Me.chkPRITANIXViewSummary.Location = New System.Drawing.Point(64, 448)
        Me.chkPRITANIXViewSummary.Name = "chkPRITANIXViewSummary"
        Me.chkPRITANIXViewSummary.Size = New System.Drawing.Size(248, 20)
        Me.chkPRITANIXViewSummary.TabIndex = 1017
        Me.chkPRITANIXViewSummary.Text = "PRITANIX View Summary"
        '
        'chkPositivePay
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 11.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPositivePay.Appearance = Appearance28
        Me.chkPositivePay.BackColor = System.Drawing.Color.White
        Me.chkPositivePay.Location = New System.Drawing.Point(64, 472)
        Me.chkPositivePay.Name = "chkPositivePay"
        Me.chkPositivePay.Size = New System.Drawing.Size(248, 20)
        Me.chkPositivePay.TabIndex = 1018
        Me.chkPositivePay.Text = "Positive Pay"
        '
        'chkMoneyReceiptsDailySubtotals
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 11.0!
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMoneyReceiptsDailySubtotals.Appearance = Appearance29
        Me.chkMoneyReceiptsDailySubtotals.BackColor = System.Drawing.Color.White
        Me.chkMoneyReceiptsDailySubtotals.Location = New System.Drawing.Point(64, 280)
        Me.chkMoneyReceiptsDailySubtotals.Name = "chkMoneyReceiptsDailySubtotals"
        Me.chkMoneyReceiptsDailySubtotals.Size = New System.Drawing.Size(248, 20)
        Me.chkMoneyReceiptsDailySubtotals.TabIndex = 1019
        Me.chkMoneyReceiptsDailySubtotals.Text = "Cash Report Daily Subtotals"
        '
        'ucPRITANIXReporting
        '
        Me.Controls.Add(Me.chkMoneyReceiptsDailySubtotals)
        Me.Controls.Add(Me.chkPositivePay)
        Me.Controls.Add(Me.chkPRITANIXViewSummary)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.chkPRITANIXView)
        Me.Controls.Add(Me.chkPhoneCardsSold)
        Me.Controls.Add(Me.chkCommissaryAdjustments)
        Me.Controls.Add(Me.tmTo)
        Me.Controls.Add(Me.tmFrom)
        Me.Controls.Add(Me.chkInmateTransactions)
        Me.Controls.Add(Me.chkMoneyReceiptsDaily)
        Me.Controls.Add(Me.txtGLAcctFilter)
        Me.Controls.Add(Me.txtDorm)
        Me.Controls.Add(Me.chkCommissaryTotals)
        Me.Controls.Add(Me.cmbQuickDates)
        Me.Controls.Add(Me.chkCommissaryDailySales)
        Me.Controls.Add(Me.chkCashReport)
        Me.Controls.Add(Me.chkCashDisbursement)
        Me.Controls.Add(Me.chkCheckRegister)
        Me.Controls.Add(Me.chkGLReport)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucPRITANIXReporting"
        Me.Size = New System.Drawing.Size(608, 552)
        CType(Me.chkGLReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheckRegister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashDisbursement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommissaryDailySales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommissaryTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyReceiptsDaily, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInmateTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommissaryAdjustments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPhoneCardsSold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPRITANIXView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPRITANIXViewSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPositivePay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyReceiptsDailySubtotals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCommissaryDailySales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCashDisbursement As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCashReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCheckRegister As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGLReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbQuickDates As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkCommissaryTotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtDorm As System.Windows.Forms.TextBox
    Friend WithEvents txtGLAcctFilter As System.Windows.Forms.TextBox
    Friend WithEvents chkMoneyReceiptsDaily As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInmateTransactions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents tmTo As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents tmFrom As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents chkCommissaryAdjustments As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPhoneCardsSold As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPRITANIXView As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents chkPRITANIXViewSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPositivePay As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyReceiptsDailySubtotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
