<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucInmateVisitLog
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucInmateVisitLog))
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
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.lblAllDates = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.txtSelectedVisitor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtSelectedInmate = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkRemovedFacilityVisits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRemovedInmateVisits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.optInclude = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.picInmateSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UcVisitorFind2 = New appLockdown.ucVisitorFind()
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.chkVisitsByFacility = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitsByVisitor = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitsByInmate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picUserSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmbUsers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkVisitsByUser = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.txtSelectedVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSelectedInmate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemovedFacilityVisits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemovedInmateVisits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optInclude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcVisitorFind2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitsByFacility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitsByVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitsByInmate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitsByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel1.TabIndex = 256
        '
        'UltraLabel3
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance2
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(184, 56)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 277
        Me.UltraLabel3.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance3
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance4
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(224, 56)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 1
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance5
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance6
        Me.dtStartDate.DateButtons.Add(DateButton2)
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(64, 56)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 0
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance7.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance7
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(24, 24)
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
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance8.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance8
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 112)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(312, 24)
        Me.UltraLabel2.TabIndex = 272
        Me.UltraLabel2.Text = "Choose the Report"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance9.Image = Global.appLockdown.My.Resources.Resources.monitor24
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdView.Appearance = Appearance9
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(57, 479)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 8
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance10.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance10
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(320, 480)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 10
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance11.Image = Global.appLockdown.My.Resources.Resources.printer24
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdPrint.Appearance = Appearance11
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(190, 479)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 9
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblAllDates
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance12.TextHAlignAsString = "Center"
        Appearance12.TextVAlignAsString = "Middle"
        Me.lblAllDates.Appearance = Appearance12
        Me.lblAllDates.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAllDates.HotTrackAppearance = Appearance13
        Me.lblAllDates.Location = New System.Drawing.Point(336, 56)
        Me.lblAllDates.Name = "lblAllDates"
        Me.lblAllDates.Size = New System.Drawing.Size(64, 24)
        Me.lblAllDates.TabIndex = 286
        Me.lblAllDates.Text = "All Dates"
        Me.lblAllDates.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.txtSelectedVisitor)
        Me.Fill_Panel.Controls.Add(Me.txtSelectedInmate)
        Me.Fill_Panel.Controls.Add(Me.chkRemovedFacilityVisits)
        Me.Fill_Panel.Controls.Add(Me.chkRemovedInmateVisits)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.optInclude)
        Me.Fill_Panel.Controls.Add(Me.picInmateSearch)
        Me.Fill_Panel.Controls.Add(Me.UcVisitorFind2)
        Me.Fill_Panel.Controls.Add(Me.UcAccountFind1)
        Me.Fill_Panel.Controls.Add(Me.chkVisitsByFacility)
        Me.Fill_Panel.Controls.Add(Me.chkVisitsByVisitor)
        Me.Fill_Panel.Controls.Add(Me.chkVisitsByInmate)
        Me.Fill_Panel.Controls.Add(Me.picUserSearch)
        Me.Fill_Panel.Controls.Add(Me.cmbUsers)
        Me.Fill_Panel.Controls.Add(Me.chkVisitsByUser)
        Me.Fill_Panel.Controls.Add(Me.lblAllDates)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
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
        'txtSelectedVisitor
        '
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSelectedVisitor.Appearance = Appearance14
        Me.txtSelectedVisitor.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSelectedVisitor.Enabled = False
        Me.txtSelectedVisitor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectedVisitor.Location = New System.Drawing.Point(296, 280)
        Me.txtSelectedVisitor.MaxLength = 50
        Me.txtSelectedVisitor.Name = "txtSelectedVisitor"
        Me.txtSelectedVisitor.Nullable = False
        Me.txtSelectedVisitor.Size = New System.Drawing.Size(256, 22)
        Me.txtSelectedVisitor.TabIndex = 309
        Me.txtSelectedVisitor.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSelectedInmate
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSelectedInmate.Appearance = Appearance15
        Me.txtSelectedInmate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSelectedInmate.Enabled = False
        Me.txtSelectedInmate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectedInmate.Location = New System.Drawing.Point(296, 216)
        Me.txtSelectedInmate.MaxLength = 50
        Me.txtSelectedInmate.Name = "txtSelectedInmate"
        Me.txtSelectedInmate.Nullable = False
        Me.txtSelectedInmate.Size = New System.Drawing.Size(256, 22)
        Me.txtSelectedInmate.TabIndex = 308
        Me.txtSelectedInmate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkRemovedFacilityVisits
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 11.0!
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkRemovedFacilityVisits.Appearance = Appearance16
        Me.chkRemovedFacilityVisits.BackColor = System.Drawing.Color.White
        Me.chkRemovedFacilityVisits.Location = New System.Drawing.Point(72, 320)
        Me.chkRemovedFacilityVisits.Name = "chkRemovedFacilityVisits"
        Me.chkRemovedFacilityVisits.Size = New System.Drawing.Size(216, 20)
        Me.chkRemovedFacilityVisits.TabIndex = 306
        Me.chkRemovedFacilityVisits.Text = "Removed Visits for Facility"
        '
        'chkRemovedInmateVisits
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 11.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkRemovedInmateVisits.Appearance = Appearance17
        Me.chkRemovedInmateVisits.BackColor = System.Drawing.Color.White
        Me.chkRemovedInmateVisits.Location = New System.Drawing.Point(72, 216)
        Me.chkRemovedInmateVisits.Name = "chkRemovedInmateVisits"
        Me.chkRemovedInmateVisits.Size = New System.Drawing.Size(216, 20)
        Me.chkRemovedInmateVisits.TabIndex = 305
        Me.chkRemovedInmateVisits.Text = "Removed Visits for Inmate"
        '
        'UltraLabel4
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance18.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance18
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(64, 88)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(104, 20)
        Me.UltraLabel4.TabIndex = 304
        Me.UltraLabel4.Text = "Visits Filter:"
        '
        'optInclude
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.optInclude.Appearance = Appearance19
        Me.optInclude.BackColor = System.Drawing.Color.White
        Me.optInclude.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        ValueListItem1.DataValue = CType(0, Short)
        ValueListItem1.DisplayText = "Active"
        ValueListItem2.DataValue = CType(1, Short)
        ValueListItem2.DisplayText = "All"
        Me.optInclude.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.optInclude.ItemSpacingHorizontal = 7
        Me.optInclude.Location = New System.Drawing.Point(184, 88)
        Me.optInclude.Name = "optInclude"
        Me.optInclude.Size = New System.Drawing.Size(104, 20)
        Me.optInclude.TabIndex = 303
        Me.optInclude.TabStop = False
        '
        'picInmateSearch
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picInmateSearch.Appearance = Appearance20
        Me.picInmateSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInmateSearch.Image = resources.GetObject("picInmateSearch.Image")
        Me.picInmateSearch.Location = New System.Drawing.Point(560, 192)
        Me.picInmateSearch.Name = "picInmateSearch"
        Me.picInmateSearch.Size = New System.Drawing.Size(16, 22)
        Me.picInmateSearch.TabIndex = 302
        '
        'UcVisitorFind2
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcVisitorFind2.Appearance = Appearance21
        Me.UcVisitorFind2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcVisitorFind2.ButtonAppearance = Appearance22
        Me.UcVisitorFind2.Location = New System.Drawing.Point(296, 256)
        Me.UcVisitorFind2.Name = "UcVisitorFind2"
        Me.UcVisitorFind2.SearchNeeded = True
        Me.UcVisitorFind2.Size = New System.Drawing.Size(256, 22)
        Me.UcVisitorFind2.TabIndex = 301
        Me.UcVisitorFind2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = Appearance23
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.AutoSize = False
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance24
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = False
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.ExcludeGiftCardFund = False
        Me.UcAccountFind1.ExcludeMergedAccounts = False
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(296, 192)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowBondSiteFunds = False
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = False
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = True
        Me.UcAccountFind1.ShowResidents = True
        Me.UcAccountFind1.ShowSiteFunds = False
        Me.UcAccountFind1.Size = New System.Drawing.Size(256, 21)
        Me.UcAccountFind1.TabIndex = 300
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkVisitsByFacility
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 11.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitsByFacility.Appearance = Appearance25
        Me.chkVisitsByFacility.BackColor = System.Drawing.Color.White
        Me.chkVisitsByFacility.Location = New System.Drawing.Point(72, 296)
        Me.chkVisitsByFacility.Name = "chkVisitsByFacility"
        Me.chkVisitsByFacility.Size = New System.Drawing.Size(144, 20)
        Me.chkVisitsByFacility.TabIndex = 295
        Me.chkVisitsByFacility.Text = "All Inmate Visits"
        '
        'chkVisitsByVisitor
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 11.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitsByVisitor.Appearance = Appearance26
        Me.chkVisitsByVisitor.BackColor = System.Drawing.Color.White
        Me.chkVisitsByVisitor.Location = New System.Drawing.Point(72, 256)
        Me.chkVisitsByVisitor.Name = "chkVisitsByVisitor"
        Me.chkVisitsByVisitor.Size = New System.Drawing.Size(192, 20)
        Me.chkVisitsByVisitor.TabIndex = 294
        Me.chkVisitsByVisitor.Text = "Inmate Visits by Visitor"
        '
        'chkVisitsByInmate
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 11.0!
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitsByInmate.Appearance = Appearance27
        Me.chkVisitsByInmate.BackColor = System.Drawing.Color.White
        Me.chkVisitsByInmate.Location = New System.Drawing.Point(72, 192)
        Me.chkVisitsByInmate.Name = "chkVisitsByInmate"
        Me.chkVisitsByInmate.Size = New System.Drawing.Size(144, 20)
        Me.chkVisitsByInmate.TabIndex = 293
        Me.chkVisitsByInmate.Text = "Visits to Inmate"
        '
        'picUserSearch
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picUserSearch.Appearance = Appearance28
        Me.picUserSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picUserSearch.Image = resources.GetObject("picUserSearch.Image")
        Me.picUserSearch.Location = New System.Drawing.Point(560, 136)
        Me.picUserSearch.Name = "picUserSearch"
        Me.picUserSearch.Size = New System.Drawing.Size(16, 22)
        Me.picUserSearch.TabIndex = 292
        '
        'cmbUsers
        '
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbUsers.Appearance = Appearance29
        Me.cmbUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbUsers.ButtonAppearance = Appearance30
        Me.cmbUsers.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUsers.Location = New System.Drawing.Point(296, 136)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Size = New System.Drawing.Size(256, 22)
        Me.cmbUsers.TabIndex = 291
        Me.cmbUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkVisitsByUser
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 11.0!
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitsByUser.Appearance = Appearance31
        Me.chkVisitsByUser.BackColor = System.Drawing.Color.White
        Me.chkVisitsByUser.Location = New System.Drawing.Point(72, 136)
        Me.chkVisitsByUser.Name = "chkVisitsByUser"
        Me.chkVisitsByUser.Size = New System.Drawing.Size(184, 20)
        Me.chkVisitsByUser.TabIndex = 290
        Me.chkVisitsByUser.Text = "Inmate Visits by User"
        '
        'ucInmateVisitLog
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucInmateVisitLog"
        Me.Size = New System.Drawing.Size(608, 527)
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.txtSelectedVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelectedInmate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemovedFacilityVisits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemovedInmateVisits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optInclude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcVisitorFind2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitsByFacility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitsByVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitsByInmate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitsByUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblAllDates As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents chkVisitsByUser As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbUsers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UcAccountFind1 As ucAccountFind
    Friend WithEvents UcVisitorFind2 As ucVisitorFind
    Friend WithEvents chkVisitsByInmate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVisitsByVisitor As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVisitsByFacility As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents optInclude As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picUserSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picInmateSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkRemovedInmateVisits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRemovedFacilityVisits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtSelectedInmate As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSelectedVisitor As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
