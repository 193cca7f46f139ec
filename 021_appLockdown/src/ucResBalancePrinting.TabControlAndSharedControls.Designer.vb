Partial Class ucResBalancePrinting
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance325 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance225 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance328 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance307 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab26 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance184 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab27 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance180 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance152 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance308 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance134.BackColor = System.Drawing.Color.White
        Appearance134.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance134.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance134.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance134.Image = My.Resources.Resources.delete24
        Appearance134.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance134
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 681)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 43
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance132.BackColor = System.Drawing.Color.White
        Appearance132.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance132.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance132.Image = My.Resources.Resources.printer24
        Appearance132.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance132
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(190, 681)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 42
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance40.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance40
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 104)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(1032, 24)
        Me.UltraLabel2.TabIndex = 204
        Me.UltraLabel2.Text = "Choose the Reports"
        '
        'cmbListType
        '
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbListType.Appearance = Appearance23
        Me.cmbListType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance325.BackColor = System.Drawing.Color.White
        Appearance325.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance325.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance325.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbListType.ButtonAppearance = Appearance325
        Me.cmbListType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbListType.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbListType.Location = New System.Drawing.Point(64, 24)
        Me.cmbListType.Name = "cmbListType"
        Me.cmbListType.Size = New System.Drawing.Size(240, 25)
        Me.cmbListType.TabIndex = 0
        Me.cmbListType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance225.BackColor = System.Drawing.Color.White
        Appearance225.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance225.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance225.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance225.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance225.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance225
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(24, 0)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(1040, 24)
        Me.UltraLabel5.TabIndex = 210
        Me.UltraLabel5.Text = "Select the Resident List"
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.UltraLabel15)
        Me.Fill_Panel.Controls.Add(Me.grpAccountForfeitures)
        Me.Fill_Panel.Controls.Add(Me.lblOther)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel16)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel14)
        Me.Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.Fill_Panel.Controls.Add(Me.lblGroupOperation)
        Me.Fill_Panel.Controls.Add(Me.lblGroups)
        Me.Fill_Panel.Controls.Add(Me.clbGroups)
        Me.Fill_Panel.Controls.Add(Me.cmbQuickDates)
        Me.Fill_Panel.Controls.Add(Me.lblTo)
        Me.Fill_Panel.Controls.Add(Me.dtEndDate)
        Me.Fill_Panel.Controls.Add(Me.dtStartDate)
        Me.Fill_Panel.Controls.Add(Me.lblOpenStatus)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.optSort)
        Me.Fill_Panel.Controls.Add(Me.cmbListType)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(1416, 729)
        Me.Fill_Panel.TabIndex = 220
        '
        'UltraLabel15
        '
        Appearance328.BackColor = System.Drawing.Color.White
        Appearance328.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance328.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance328.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance328.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel15.Appearance = Appearance328
        Me.UltraLabel15.Location = New System.Drawing.Point(27, 532)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel15.Size = New System.Drawing.Size(791, 18)
        Me.UltraLabel15.TabIndex = 1041
        Me.UltraLabel15.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grpAccountForfeitures
        '
        Me.grpAccountForfeitures.Controls.Add(Me.cmbBankAccount)
        Me.grpAccountForfeitures.Controls.Add(Me.btnShortExportForfeitures)
        Me.grpAccountForfeitures.Controls.Add(Me.lblAbandonedAccountForfeituresIDSelect)
        Me.grpAccountForfeitures.Controls.Add(Me.dtAccountForfeitureCutoff)
        Me.grpAccountForfeitures.Controls.Add(Me.nmAccountForfeitureCutoff)
        Me.grpAccountForfeitures.Controls.Add(Me.Label2)
        Me.grpAccountForfeitures.Controls.Add(Me.Label1)
        Me.grpAccountForfeitures.Controls.Add(Me.cmdExportForfeitures)
        Me.grpAccountForfeitures.Location = New System.Drawing.Point(56, 572)
        Me.grpAccountForfeitures.Name = "grpAccountForfeitures"
        Me.grpAccountForfeitures.Size = New System.Drawing.Size(587, 103)
        Me.grpAccountForfeitures.TabIndex = 1035
        Me.grpAccountForfeitures.TabStop = False
        Me.grpAccountForfeitures.Text = "Abandoned Account Forfeitures"
        '
        'btnShortExportForfeitures
        '
        Appearance126.BackColor = System.Drawing.Color.White
        Appearance126.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance126.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance126.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance126.Image = My.Resources.Resources.document_out24
        Appearance126.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.btnShortExportForfeitures.Appearance = Appearance126
        Me.btnShortExportForfeitures.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.btnShortExportForfeitures.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnShortExportForfeitures.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnShortExportForfeitures.Location = New System.Drawing.Point(444, 38)
        Me.btnShortExportForfeitures.Name = "btnShortExportForfeitures"
        Me.btnShortExportForfeitures.Size = New System.Drawing.Size(128, 40)
        Me.btnShortExportForfeitures.TabIndex = 1044
        Me.btnShortExportForfeitures.Text = "Short Export Forfeitures"
        Me.btnShortExportForfeitures.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblAbandonedAccountForfeituresIDSelect
        '
        Appearance42.BackColor = System.Drawing.Color.Transparent
        Appearance42.BackColor2 = System.Drawing.Color.Transparent
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance42.TextHAlignAsString = "Right"
        Appearance42.TextVAlignAsString = "Middle"
        Me.lblAbandonedAccountForfeituresIDSelect.Appearance = Appearance42
        Me.lblAbandonedAccountForfeituresIDSelect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAbandonedAccountForfeituresIDSelect.HotTrackAppearance = Appearance44
        Me.lblAbandonedAccountForfeituresIDSelect.Location = New System.Drawing.Point(458, 16)
        Me.lblAbandonedAccountForfeituresIDSelect.Name = "lblAbandonedAccountForfeituresIDSelect"
        Me.lblAbandonedAccountForfeituresIDSelect.Size = New System.Drawing.Size(88, 18)
        Me.lblAbandonedAccountForfeituresIDSelect.TabIndex = 1043
        Me.lblAbandonedAccountForfeituresIDSelect.Text = "Resident ID"
        Me.lblAbandonedAccountForfeituresIDSelect.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'dtAccountForfeitureCutoff
        '
        Me.dtAccountForfeitureCutoff.AllowNull = False
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtAccountForfeitureCutoff.Appearance = Appearance41
        Me.dtAccountForfeitureCutoff.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtAccountForfeitureCutoff.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Appearance307.BackColor = System.Drawing.Color.White
        Appearance307.BackColor2 = System.Drawing.SystemColors.Control
        Appearance307.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance307.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtAccountForfeitureCutoff.DateButtonAppearance = Appearance307
        Me.dtAccountForfeitureCutoff.DateButtons.Add(DateButton2)
        Appearance60.BackColor = System.Drawing.Color.White
        Me.dtAccountForfeitureCutoff.DropDownAppearance = Appearance60
        Me.dtAccountForfeitureCutoff.Format = "MM/dd/yyyy"
        Me.dtAccountForfeitureCutoff.Location = New System.Drawing.Point(168, 41)
        Me.dtAccountForfeitureCutoff.Name = "dtAccountForfeitureCutoff"
        Me.dtAccountForfeitureCutoff.NonAutoSizeHeight = 23
        Me.dtAccountForfeitureCutoff.Size = New System.Drawing.Size(104, 21)
        Me.dtAccountForfeitureCutoff.TabIndex = 1040
        Me.dtAccountForfeitureCutoff.TabStop = False
        Me.dtAccountForfeitureCutoff.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtAccountForfeitureCutoff.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        '
        'nmAccountForfeitureCutoff
        '
        Appearance43.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance43.ForeColor = System.Drawing.Color.Black
        Appearance43.TextHAlignAsString = "Right"
        Me.nmAccountForfeitureCutoff.Appearance = Appearance43
        Me.nmAccountForfeitureCutoff.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAccountForfeitureCutoff.CurrencyDisplay = True
        Me.nmAccountForfeitureCutoff.DisplayZero = False
        Me.nmAccountForfeitureCutoff.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAccountForfeitureCutoff.ForeColor = System.Drawing.Color.Black
        Me.nmAccountForfeitureCutoff.Location = New System.Drawing.Point(32, 40)
        Me.nmAccountForfeitureCutoff.MaxValue = 1000000.0R
        Me.nmAccountForfeitureCutoff.MinValue = -999999.0R
        Me.nmAccountForfeitureCutoff.Name = "nmAccountForfeitureCutoff"
        Me.nmAccountForfeitureCutoff.Size = New System.Drawing.Size(80, 22)
        Me.nmAccountForfeitureCutoff.TabIndex = 1039
        Me.nmAccountForfeitureCutoff.Text = "$0.00"
        Me.nmAccountForfeitureCutoff.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAccountForfeitureCutoff.Value = CType(0, Long)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(136, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 23)
        Me.Label2.TabIndex = 1036
        Me.Label2.Text = "Release Date On or Before"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 1035
        Me.Label1.Text = "Balance Less Than"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdExportForfeitures
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance39.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance39.Image = My.Resources.Resources.document_out24
        Appearance39.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdExportForfeitures.Appearance = Appearance39
        Me.cmdExportForfeitures.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdExportForfeitures.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdExportForfeitures.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdExportForfeitures.Location = New System.Drawing.Point(315, 38)
        Me.cmdExportForfeitures.Name = "cmdExportForfeitures"
        Me.cmdExportForfeitures.Size = New System.Drawing.Size(120, 40)
        Me.cmdExportForfeitures.TabIndex = 1034
        Me.cmdExportForfeitures.Text = "Export Forfeitures"
        Me.cmdExportForfeitures.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblOther
        '
        Me.lblOther.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance65.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance65.TextHAlignAsString = "Left"
        Me.lblOther.Appearance = Appearance65
        Me.lblOther.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOther.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOther.Location = New System.Drawing.Point(24, 548)
        Me.lblOther.Name = "lblOther"
        Me.lblOther.Size = New System.Drawing.Size(1032, 24)
        Me.lblOther.TabIndex = 1033
        Me.lblOther.Text = "Other"
        '
        'UltraLabel16
        '
        Appearance71.BackColor = System.Drawing.Color.White
        Appearance71.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance71.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel16.Appearance = Appearance71
        Me.UltraLabel16.Location = New System.Drawing.Point(24, 160)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel16.Size = New System.Drawing.Size(8, 376)
        Me.UltraLabel16.TabIndex = 1032
        Me.UltraLabel16.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel14
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel14.Appearance = Appearance22
        Me.UltraLabel14.Location = New System.Drawing.Point(810, 158)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel14.Size = New System.Drawing.Size(8, 376)
        Me.UltraLabel14.TabIndex = 1030
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Location = New System.Drawing.Point(24, 136)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(789, 400)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2010Ribbon
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraTabControl1.TabHeaderAreaAppearance = Appearance37
        Me.UltraTabControl1.TabIndex = 387
        Me.UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.FontData.BoldAsString = "True"
        UltraTab26.ActiveAppearance = Appearance7
        Appearance53.BackColor = System.Drawing.Color.White
        Appearance53.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab26.Appearance = Appearance53
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab26.ClientAreaAppearance = Appearance18
        Appearance184.BackColor = System.Drawing.Color.White
        Appearance184.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance184.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance184.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab26.HotTrackAppearance = Appearance184
        UltraTab26.Key = "General"
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab26.SelectedAppearance = Appearance56
        UltraTab26.TabPage = Me.UltraTabPageControl1
        UltraTab26.Text = "General"
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.FontData.BoldAsString = "True"
        UltraTab27.ActiveAppearance = Appearance1
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab27.Appearance = Appearance26
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab27.ClientAreaAppearance = Appearance2
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab27.HotTrackAppearance = Appearance21
        UltraTab27.Key = "Advanced"
        Appearance180.BackColor = System.Drawing.Color.White
        Appearance180.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance180.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab27.SelectedAppearance = Appearance180
        UltraTab27.TabPage = Me.UltraTabPageControl2
        UltraTab27.Text = "Advanced"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab26, UltraTab27})
        Me.UltraTabControl1.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.UltraTabControl1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(785, 373)
        '
        'lblGroupOperation
        '
        Appearance62.BackColor = System.Drawing.Color.White
        Appearance62.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance62.TextHAlignAsString = "Left"
        Appearance62.TextVAlignAsString = "Middle"
        Me.lblGroupOperation.Appearance = Appearance62
        Me.lblGroupOperation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance133.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblGroupOperation.HotTrackAppearance = Appearance133
        Me.lblGroupOperation.Location = New System.Drawing.Point(312, 8)
        Me.lblGroupOperation.Name = "lblGroupOperation"
        Me.lblGroupOperation.Size = New System.Drawing.Size(66, 24)
        Me.lblGroupOperation.TabIndex = 346
        Me.lblGroupOperation.Text = "Any Group"
        Me.lblGroupOperation.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblGroupOperation.Visible = False
        '
        'lblGroups
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblGroups.Appearance = Appearance6
        Me.lblGroups.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblGroups.HotTrackAppearance = Appearance66
        Me.lblGroups.Location = New System.Drawing.Point(312, 24)
        Me.lblGroups.Name = "lblGroups"
        Me.lblGroups.Size = New System.Drawing.Size(48, 24)
        Me.lblGroups.TabIndex = 296
        Me.lblGroups.Text = "Groups"
        Me.lblGroups.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'clbGroups
        '
        Me.clbGroups.CheckOnClick = True
        Me.clbGroups.Location = New System.Drawing.Point(380, 4)
        Me.clbGroups.Name = "clbGroups"
        Me.clbGroups.Size = New System.Drawing.Size(0, 72)
        Me.clbGroups.TabIndex = 289
        Me.clbGroups.ThreeDCheckBoxes = True
        '
        'cmbQuickDates
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbQuickDates.Appearance = Appearance27
        Me.cmbQuickDates.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.SystemColors.Control
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbQuickDates.ButtonAppearance = Appearance34
        Me.cmbQuickDates.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbQuickDates.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuickDates.Location = New System.Drawing.Point(440, 80)
        Me.cmbQuickDates.Name = "cmbQuickDates"
        Me.cmbQuickDates.Size = New System.Drawing.Size(160, 22)
        Me.cmbQuickDates.TabIndex = 4
        Me.cmbQuickDates.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTo
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance29.TextHAlignAsString = "Left"
        Me.lblTo.Appearance = Appearance29
        Me.lblTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(296, 80)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(32, 24)
        Me.lblTo.TabIndex = 8
        Me.lblTo.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance152.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance152
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Appearance64.BackColor = System.Drawing.Color.White
        Appearance64.BackColor2 = System.Drawing.SystemColors.Control
        Appearance64.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance64
        Me.dtEndDate.DateButtons.Add(DateButton3)
        Appearance5.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance5
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(328, 80)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 3
        Me.dtEndDate.TabStop = False
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance55.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance55
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Appearance308.BackColor = System.Drawing.Color.White
        Appearance308.BackColor2 = System.Drawing.SystemColors.Control
        Appearance308.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance308.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance308
        Me.dtStartDate.DateButtons.Add(DateButton1)
        Appearance54.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance54
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(184, 80)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 2
        Me.dtStartDate.TabStop = False
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        '
        'lblOpenStatus
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance35.TextHAlignAsString = "Left"
        Me.lblOpenStatus.Appearance = Appearance35
        Me.lblOpenStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOpenStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenStatus.Location = New System.Drawing.Point(64, 80)
        Me.lblOpenStatus.Name = "lblOpenStatus"
        Me.lblOpenStatus.Size = New System.Drawing.Size(120, 16)
        Me.lblOpenStatus.TabIndex = 223
        Me.lblOpenStatus.Text = "Closed:"
        '
        'UltraLabel4
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance36.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance36
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(64, 56)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel4.TabIndex = 222
        Me.UltraLabel4.Text = "Sorted By:"
        '
        'optSort
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.optSort.Appearance = Appearance38
        Me.optSort.BackColor = System.Drawing.Color.White
        Me.optSort.BackColorInternal = System.Drawing.Color.White
        Me.optSort.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optSort.CheckedIndex = 0
        ValueListItem7.DataValue = CType(0S, Short)
        ValueListItem7.DisplayText = "ID"
        ValueListItem8.DataValue = CType(1S, Short)
        ValueListItem8.DisplayText = "Name"
        ValueListItem9.DataValue = CType(2S, Short)
        ValueListItem9.DisplayText = "Housing"
        Me.optSort.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem7, ValueListItem8, ValueListItem9})
        Me.optSort.ItemSpacingHorizontal = 7
        Me.optSort.Location = New System.Drawing.Point(184, 56)
        Me.optSort.Name = "optSort"
        Me.optSort.Size = New System.Drawing.Size(184, 24)
        Me.optSort.TabIndex = 1
        Me.optSort.TabStop = False
        Me.optSort.Text = "ID"
        '
        'UltraLabel1
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance20
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(1416, 729)
        Me.UltraLabel1.TabIndex = 44
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel1.Visible = False
        '
        'timGroupExpand
        '
        Me.timGroupExpand.Interval = 1
        '
        'cmbBankAccount
        '
        Me.cmbBankAccount.Location = New System.Drawing.Point(32, 68)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(182, 24)
        Me.cmbBankAccount.TabIndex = 1045
        '
        'ucResBalancePrinting
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucResBalancePrinting"
        Me.Size = New System.Drawing.Size(1416, 729)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.chkDuplicateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDuplicateBirthday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDuplicateSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDuplicateReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDetailedHeldFunds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtAvgBalanceEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtAvgBalanceStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAvgBalanceDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBalancesHistoric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResBalanceHistoric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentAvgBalanceStatement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScheduledStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtReleaseEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtReleaseStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtIndigentDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSPFuture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScheduledEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentReleases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkScheduledPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMinBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMaxBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseBalanceLimits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHousingReportWLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseDebtLimits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMaxDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMinDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebtLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIndigents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceHousing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceRoster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBalanceEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentListID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceByID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebtSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHeldFunds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMassPhonePinReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.chkSensitiveSearchIDs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtResidentEmailChoicesEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtResidentEmailChoicesStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentEmailChoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentListJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOutstandingDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseAgingDebtDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAgingDebtDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtUnpaidStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnpaidSignouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtWorkEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtWorkStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkSignouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbManualRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtRestrictionAssignsEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtRestrictionAssignsStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRestrictionAssigns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentsWithoutSSNorAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllTRIPDebts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkScheduledPaymentsSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDetailListEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDetailListStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceDetailList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTotalAmountScheduledPaymentHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtOldResidentDebtEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtOldResidentDebtStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOldResidentDebtCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBookingIDEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBookingIDStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBookingIDChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtUnpaidEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbListType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        Me.grpAccountForfeitures.ResumeLayout(False)
        Me.grpAccountForfeitures.PerformLayout()
        CType(Me.dtAccountForfeitureCutoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAccountForfeitureCutoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
