<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPayrollReports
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

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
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
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.cmdView = New Infragistics.Win.Misc.UltraButton
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton
        Me.chkPayReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblAllDates = New Infragistics.Win.Misc.UltraLabel
        Me.Fill_Panel = New System.Windows.Forms.Panel
        Me.lblPickJobsBarcodes = New Infragistics.Win.Misc.UltraLabel
        Me.chkPayrollJobBarcodes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblPickJobsByInmate = New Infragistics.Win.Misc.UltraLabel
        Me.chkPayrollDetailsByInmate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCurrentJobAssignments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkPerformancePayRecap = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.clbPayGrades = New System.Windows.Forms.CheckedListBox
        Me.chkSelectAllPayGrades = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbLocation1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkUnpaidPayroll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUnpaidPayStubs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.clbJobs = New System.Windows.Forms.CheckedListBox
        Me.chkSelectAllJobs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblPickJobs = New Infragistics.Win.Misc.UltraLabel
        Me.clbJobs2 = New System.Windows.Forms.Panel
        Me.chkPayStubByHousing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cmbYear = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cmbMonths = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkPayStub = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraFlowLayoutManager1 = New Infragistics.Win.Misc.UltraFlowLayoutManager(Me.components)
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.chkPayrollJobBarcodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayrollDetailsByInmate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCurrentJobAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPerformancePayRecap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelectAllPayGrades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLocation1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnpaidPayroll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnpaidPayStubs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelectAllJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayStubByHousing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMonths, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayStub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraFlowLayoutManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel1.TabIndex = 256
        '
        'lblTo
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Left"
        Me.lblTo.Appearance = Appearance2
        Me.lblTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(192, 120)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(32, 24)
        Me.lblTo.TabIndex = 277
        Me.lblTo.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance3
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Row
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance4
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(232, 120)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 1
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2009, 9, 17, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance5
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Row
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance6
        Me.dtStartDate.DateButtons.Add(DateButton2)
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(72, 120)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 0
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2009, 9, 17, 0, 0, 0, 0)
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance7.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance7
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(32, 88)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(344, 24)
        Me.UltraLabel5.TabIndex = 274
        Me.UltraLabel5.Text = "Select the Period"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance8.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance8
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 176)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(312, 24)
        Me.UltraLabel2.TabIndex = 272
        Me.UltraLabel2.Text = "Choose the Reports"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance9.Image = My.Resources.Resources.monitor24
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdView.Appearance = Appearance9
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(57, 479)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 8
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance10.Image = My.Resources.Resources.help2_24
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance10
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(323, 479)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 280
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance11.Image = My.Resources.Resources.delete24
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance11
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 10
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance12.Image = My.Resources.Resources.printer24
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdPrint.Appearance = Appearance12
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(190, 479)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 9
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkPayReport
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 11.0!
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPayReport.Appearance = Appearance13
        Me.chkPayReport.BackColor = System.Drawing.Color.White
        Me.chkPayReport.BackColorInternal = System.Drawing.Color.White
        Me.chkPayReport.Location = New System.Drawing.Point(80, 208)
        Me.chkPayReport.Name = "chkPayReport"
        Me.chkPayReport.Size = New System.Drawing.Size(136, 20)
        Me.chkPayReport.TabIndex = 5
        Me.chkPayReport.Text = "Payroll Details"
        '
        'lblAllDates
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance14.TextHAlignAsString = "Center"
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblAllDates.Appearance = Appearance14
        Me.lblAllDates.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAllDates.HotTrackAppearance = Appearance15
        Me.lblAllDates.Location = New System.Drawing.Point(344, 120)
        Me.lblAllDates.Name = "lblAllDates"
        Me.lblAllDates.Size = New System.Drawing.Size(64, 24)
        Me.lblAllDates.TabIndex = 286
        Me.lblAllDates.Text = "All Dates"
        Me.lblAllDates.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lblPickJobsBarcodes)
        Me.Fill_Panel.Controls.Add(Me.chkPayrollJobBarcodes)
        Me.Fill_Panel.Controls.Add(Me.lblPickJobsByInmate)
        Me.Fill_Panel.Controls.Add(Me.chkPayrollDetailsByInmate)
        Me.Fill_Panel.Controls.Add(Me.chkCurrentJobAssignments)
        Me.Fill_Panel.Controls.Add(Me.chkPerformancePayRecap)
        Me.Fill_Panel.Controls.Add(Me.clbPayGrades)
        Me.Fill_Panel.Controls.Add(Me.chkSelectAllPayGrades)
        Me.Fill_Panel.Controls.Add(Me.Panel1)
        Me.Fill_Panel.Controls.Add(Me.cmbLocation1)
        Me.Fill_Panel.Controls.Add(Me.chkUnpaidPayroll)
        Me.Fill_Panel.Controls.Add(Me.chkUnpaidPayStubs)
        Me.Fill_Panel.Controls.Add(Me.clbJobs)
        Me.Fill_Panel.Controls.Add(Me.chkSelectAllJobs)
        Me.Fill_Panel.Controls.Add(Me.lblPickJobs)
        Me.Fill_Panel.Controls.Add(Me.clbJobs2)
        Me.Fill_Panel.Controls.Add(Me.chkPayStubByHousing)
        Me.Fill_Panel.Controls.Add(Me.cmbYear)
        Me.Fill_Panel.Controls.Add(Me.cmbMonths)
        Me.Fill_Panel.Controls.Add(Me.chkPayStub)
        Me.Fill_Panel.Controls.Add(Me.lblAllDates)
        Me.Fill_Panel.Controls.Add(Me.chkPayReport)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.lblTo)
        Me.Fill_Panel.Controls.Add(Me.dtEndDate)
        Me.Fill_Panel.Controls.Add(Me.dtStartDate)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(608, 527)
        Me.Fill_Panel.TabIndex = 287
        '
        'lblPickJobsBarcodes
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblPickJobsBarcodes.Appearance = Appearance16
        Me.lblPickJobsBarcodes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPickJobsBarcodes.HotTrackAppearance = Appearance17
        Me.lblPickJobsBarcodes.Location = New System.Drawing.Point(280, 424)
        Me.lblPickJobsBarcodes.Name = "lblPickJobsBarcodes"
        Me.lblPickJobsBarcodes.Size = New System.Drawing.Size(64, 24)
        Me.lblPickJobsBarcodes.TabIndex = 448
        Me.lblPickJobsBarcodes.Text = "Pick Jobs"
        Me.lblPickJobsBarcodes.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkPayrollJobBarcodes
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 11.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPayrollJobBarcodes.Appearance = Appearance18
        Me.chkPayrollJobBarcodes.BackColor = System.Drawing.Color.White
        Me.chkPayrollJobBarcodes.BackColorInternal = System.Drawing.Color.White
        Me.chkPayrollJobBarcodes.Location = New System.Drawing.Point(80, 424)
        Me.chkPayrollJobBarcodes.Name = "chkPayrollJobBarcodes"
        Me.chkPayrollJobBarcodes.Size = New System.Drawing.Size(224, 20)
        Me.chkPayrollJobBarcodes.TabIndex = 447
        Me.chkPayrollJobBarcodes.Text = "Payroll Job Barcodes"
        '
        'lblPickJobsByInmate
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance19.TextHAlignAsString = "Center"
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblPickJobsByInmate.Appearance = Appearance19
        Me.lblPickJobsByInmate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPickJobsByInmate.HotTrackAppearance = Appearance20
        Me.lblPickJobsByInmate.Location = New System.Drawing.Point(280, 398)
        Me.lblPickJobsByInmate.Name = "lblPickJobsByInmate"
        Me.lblPickJobsByInmate.Size = New System.Drawing.Size(64, 24)
        Me.lblPickJobsByInmate.TabIndex = 446
        Me.lblPickJobsByInmate.Text = "Pick Jobs"
        Me.lblPickJobsByInmate.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkPayrollDetailsByInmate
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPayrollDetailsByInmate.Appearance = Appearance21
        Me.chkPayrollDetailsByInmate.BackColor = System.Drawing.Color.White
        Me.chkPayrollDetailsByInmate.BackColorInternal = System.Drawing.Color.White
        Me.chkPayrollDetailsByInmate.Location = New System.Drawing.Point(80, 400)
        Me.chkPayrollDetailsByInmate.Name = "chkPayrollDetailsByInmate"
        Me.chkPayrollDetailsByInmate.Size = New System.Drawing.Size(224, 20)
        Me.chkPayrollDetailsByInmate.TabIndex = 445
        Me.chkPayrollDetailsByInmate.Text = "Payroll Details By Inmate"
        '
        'chkCurrentJobAssignments
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 11.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCurrentJobAssignments.Appearance = Appearance22
        Me.chkCurrentJobAssignments.BackColor = System.Drawing.Color.White
        Me.chkCurrentJobAssignments.BackColorInternal = System.Drawing.Color.White
        Me.chkCurrentJobAssignments.Location = New System.Drawing.Point(80, 376)
        Me.chkCurrentJobAssignments.Name = "chkCurrentJobAssignments"
        Me.chkCurrentJobAssignments.Size = New System.Drawing.Size(208, 20)
        Me.chkCurrentJobAssignments.TabIndex = 444
        Me.chkCurrentJobAssignments.Text = "Current Job Assignments"
        '
        'chkPerformancePayRecap
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 11.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPerformancePayRecap.Appearance = Appearance23
        Me.chkPerformancePayRecap.BackColor = System.Drawing.Color.White
        Me.chkPerformancePayRecap.BackColorInternal = System.Drawing.Color.White
        Me.chkPerformancePayRecap.Location = New System.Drawing.Point(80, 352)
        Me.chkPerformancePayRecap.Name = "chkPerformancePayRecap"
        Me.chkPerformancePayRecap.Size = New System.Drawing.Size(208, 20)
        Me.chkPerformancePayRecap.TabIndex = 443
        Me.chkPerformancePayRecap.Text = "Performance Pay Recap"
        '
        'clbPayGrades
        '
        Me.clbPayGrades.CheckOnClick = True
        Me.clbPayGrades.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.clbPayGrades.Location = New System.Drawing.Point(488, 208)
        Me.clbPayGrades.Name = "clbPayGrades"
        Me.clbPayGrades.Size = New System.Drawing.Size(112, 208)
        Me.clbPayGrades.TabIndex = 442
        Me.clbPayGrades.ThreeDCheckBoxes = True
        Me.clbPayGrades.Visible = False
        '
        'chkSelectAllPayGrades
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 11.0!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSelectAllPayGrades.Appearance = Appearance24
        Me.chkSelectAllPayGrades.BackColor = System.Drawing.Color.White
        Me.chkSelectAllPayGrades.BackColorInternal = System.Drawing.Color.White
        Me.chkSelectAllPayGrades.Checked = True
        Me.chkSelectAllPayGrades.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectAllPayGrades.Location = New System.Drawing.Point(496, 184)
        Me.chkSelectAllPayGrades.Name = "chkSelectAllPayGrades"
        Me.chkSelectAllPayGrades.Size = New System.Drawing.Size(88, 20)
        Me.chkSelectAllPayGrades.TabIndex = 441
        Me.chkSelectAllPayGrades.Text = "Select All"
        Me.chkSelectAllPayGrades.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Location = New System.Drawing.Point(488, 208)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(128, 200)
        Me.Panel1.TabIndex = 440
        Me.Panel1.Visible = False
        '
        'cmbLocation1
        '
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbLocation1.Appearance = Appearance25
        Me.cmbLocation1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Row
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbLocation1.ButtonAppearance = Appearance26
        Me.cmbLocation1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbLocation1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocation1.Location = New System.Drawing.Point(208, 232)
        Me.cmbLocation1.Name = "cmbLocation1"
        Me.cmbLocation1.Size = New System.Drawing.Size(136, 22)
        Me.cmbLocation1.TabIndex = 439
        Me.cmbLocation1.TabStop = False
        Me.cmbLocation1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkUnpaidPayroll
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 11.0!
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkUnpaidPayroll.Appearance = Appearance27
        Me.chkUnpaidPayroll.BackColor = System.Drawing.Color.White
        Me.chkUnpaidPayroll.BackColorInternal = System.Drawing.Color.White
        Me.chkUnpaidPayroll.Location = New System.Drawing.Point(80, 232)
        Me.chkUnpaidPayroll.Name = "chkUnpaidPayroll"
        Me.chkUnpaidPayroll.Size = New System.Drawing.Size(136, 20)
        Me.chkUnpaidPayroll.TabIndex = 438
        Me.chkUnpaidPayroll.Text = "Unpaid Payroll"
        '
        'chkUnpaidPayStubs
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 11.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkUnpaidPayStubs.Appearance = Appearance28
        Me.chkUnpaidPayStubs.BackColor = System.Drawing.Color.White
        Me.chkUnpaidPayStubs.BackColorInternal = System.Drawing.Color.White
        Me.chkUnpaidPayStubs.Location = New System.Drawing.Point(80, 328)
        Me.chkUnpaidPayStubs.Name = "chkUnpaidPayStubs"
        Me.chkUnpaidPayStubs.Size = New System.Drawing.Size(176, 20)
        Me.chkUnpaidPayStubs.TabIndex = 437
        Me.chkUnpaidPayStubs.Text = "Unpaid Pay Stubs"
        '
        'clbJobs
        '
        Me.clbJobs.CheckOnClick = True
        Me.clbJobs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.clbJobs.Location = New System.Drawing.Point(344, 208)
        Me.clbJobs.Name = "clbJobs"
        Me.clbJobs.Size = New System.Drawing.Size(144, 208)
        Me.clbJobs.TabIndex = 435
        Me.clbJobs.ThreeDCheckBoxes = True
        Me.clbJobs.Visible = False
        '
        'chkSelectAllJobs
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 11.0!
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSelectAllJobs.Appearance = Appearance29
        Me.chkSelectAllJobs.BackColor = System.Drawing.Color.White
        Me.chkSelectAllJobs.BackColorInternal = System.Drawing.Color.White
        Me.chkSelectAllJobs.Checked = True
        Me.chkSelectAllJobs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectAllJobs.Location = New System.Drawing.Point(352, 184)
        Me.chkSelectAllJobs.Name = "chkSelectAllJobs"
        Me.chkSelectAllJobs.Size = New System.Drawing.Size(216, 20)
        Me.chkSelectAllJobs.TabIndex = 434
        Me.chkSelectAllJobs.Text = "Select All"
        Me.chkSelectAllJobs.Visible = False
        '
        'lblPickJobs
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance30.TextHAlignAsString = "Center"
        Appearance30.TextVAlignAsString = "Middle"
        Me.lblPickJobs.Appearance = Appearance30
        Me.lblPickJobs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPickJobs.HotTrackAppearance = Appearance31
        Me.lblPickJobs.Location = New System.Drawing.Point(280, 206)
        Me.lblPickJobs.Name = "lblPickJobs"
        Me.lblPickJobs.Size = New System.Drawing.Size(64, 24)
        Me.lblPickJobs.TabIndex = 433
        Me.lblPickJobs.Text = "Pick Jobs"
        Me.lblPickJobs.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'clbJobs2
        '
        Me.clbJobs2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.clbJobs2.AutoScroll = True
        Me.clbJobs2.Location = New System.Drawing.Point(352, 208)
        Me.clbJobs2.Name = "clbJobs2"
        Me.clbJobs2.Size = New System.Drawing.Size(160, 200)
        Me.clbJobs2.TabIndex = 432
        Me.clbJobs2.Visible = False
        '
        'chkPayStubByHousing
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.FontData.Name = "Arial"
        Appearance32.FontData.SizeInPoints = 11.0!
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPayStubByHousing.Appearance = Appearance32
        Me.chkPayStubByHousing.BackColor = System.Drawing.Color.White
        Me.chkPayStubByHousing.BackColorInternal = System.Drawing.Color.White
        Me.chkPayStubByHousing.Location = New System.Drawing.Point(80, 304)
        Me.chkPayStubByHousing.Name = "chkPayStubByHousing"
        Me.chkPayStubByHousing.Size = New System.Drawing.Size(216, 20)
        Me.chkPayStubByHousing.TabIndex = 431
        Me.chkPayStubByHousing.Text = "Pay Stub By Housing"
        '
        'cmbYear
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbYear.Appearance = Appearance33
        Me.cmbYear.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Row
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbYear.ButtonAppearance = Appearance34
        Me.cmbYear.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbYear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYear.Location = New System.Drawing.Point(248, 120)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(88, 22)
        Me.cmbYear.TabIndex = 430
        Me.cmbYear.TabStop = False
        Me.cmbYear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbYear.Visible = False
        '
        'cmbMonths
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbMonths.Appearance = Appearance35
        Me.cmbMonths.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Row
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbMonths.ButtonAppearance = Appearance36
        Me.cmbMonths.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbMonths.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMonths.Location = New System.Drawing.Point(72, 120)
        Me.cmbMonths.Name = "cmbMonths"
        Me.cmbMonths.Size = New System.Drawing.Size(168, 22)
        Me.cmbMonths.TabIndex = 429
        Me.cmbMonths.TabStop = False
        Me.cmbMonths.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbMonths.Visible = False
        '
        'chkPayStub
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Arial"
        Appearance37.FontData.SizeInPoints = 11.0!
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPayStub.Appearance = Appearance37
        Me.chkPayStub.BackColor = System.Drawing.Color.White
        Me.chkPayStub.BackColorInternal = System.Drawing.Color.White
        Me.chkPayStub.Location = New System.Drawing.Point(80, 280)
        Me.chkPayStub.Name = "chkPayStub"
        Me.chkPayStub.Size = New System.Drawing.Size(88, 20)
        Me.chkPayStub.TabIndex = 287
        Me.chkPayStub.Text = "Pay Stub"
        '
        'UltraFlowLayoutManager1
        '
        Me.UltraFlowLayoutManager1.ContainerControl = Me.clbJobs2
        Me.UltraFlowLayoutManager1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.UltraFlowLayoutManager1.WrapItems = False
        '
        'ucPayrollReports
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucPayrollReports"
        Me.Size = New System.Drawing.Size(608, 527)
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.chkPayrollJobBarcodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayrollDetailsByInmate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCurrentJobAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPerformancePayRecap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelectAllPayGrades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLocation1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnpaidPayroll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnpaidPayStubs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelectAllJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayStubByHousing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMonths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayStub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraFlowLayoutManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblAllDates As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents chkPayReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPayStub As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbYear As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbMonths As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPayStubByHousing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraFlowLayoutManager1 As Infragistics.Win.Misc.UltraFlowLayoutManager
    Friend WithEvents lblPickJobs As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSelectAllJobs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents clbJobs2 As System.Windows.Forms.Panel
    Friend WithEvents clbJobs As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkUnpaidPayStubs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUnpaidPayroll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbLocation1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents clbPayGrades As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkSelectAllPayGrades As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPerformancePayRecap As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCurrentJobAssignments As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblPickJobsByInmate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPayrollDetailsByInmate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblPickJobsBarcodes As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPayrollJobBarcodes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
