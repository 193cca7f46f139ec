<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPropertyReports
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucPropertyReports))
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.chkAllProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.cmbGroups = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAccountFind1 = New ucAccountFind()
        Me.chkPropertyLocations = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkIndividualProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkReleasedProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkActiveProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblAllDates = New Infragistics.Win.Misc.UltraLabel()
        Me.chkUnassignedProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPropertyByInmate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.chkActivePropertyLocations = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRetiredProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkReplacementProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAvailableInventory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAssignedInventory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkReplacementInventory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbInventoryLocation = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkReturnedProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFacilityReceivedProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.chkAllProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPropertyLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIndividualProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReleasedProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActiveProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnassignedProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPropertyByInmate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActivePropertyLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRetiredProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReplacementProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAvailableInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAssignedInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReplacementInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInventoryLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReturnedProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFacilityReceivedProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAllProperty
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 11.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllProperty.Appearance = Appearance1
        Me.chkAllProperty.BackColor = System.Drawing.Color.White
        Me.chkAllProperty.Location = New System.Drawing.Point(72, 320)
        Me.chkAllProperty.Name = "chkAllProperty"
        Me.chkAllProperty.Size = New System.Drawing.Size(248, 20)
        Me.chkAllProperty.TabIndex = 11
        Me.chkAllProperty.Text = "Received Property"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance2
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.SystemColors.Control
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance3
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Appearance4.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance4
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(200, 160)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 4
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
        Appearance7.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance7
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(56, 160)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 3
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance8.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance8
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(168, 160)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(28, 24)
        Me.UltraLabel4.TabIndex = 271
        Me.UltraLabel4.Text = "to"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance9.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance9
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(24, 80)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(368, 24)
        Me.UltraLabel5.TabIndex = 268
        Me.UltraLabel5.Text = "Select the Resident"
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
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(120, 480)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 20
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance11.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance11
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(392, 480)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 22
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
        Appearance12.Image = Global.appLockdown.My.Resources.Resources.printer24
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdPrint.Appearance = Appearance12
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(256, 480)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 21
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbGroups
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbGroups.Appearance = Appearance13
        Me.cmbGroups.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbGroups.ButtonAppearance = Appearance14
        Me.cmbGroups.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbGroups.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGroups.Location = New System.Drawing.Point(56, 56)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(264, 22)
        Me.cmbGroups.TabIndex = 0
        Me.cmbGroups.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance15.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance15
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 24)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(368, 24)
        Me.UltraLabel2.TabIndex = 274
        Me.UltraLabel2.Text = "Select the Group"
        '
        'UltraLabel1
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance16
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 528)
        Me.UltraLabel1.TabIndex = 269
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = Appearance17
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance18
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = False
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.ExcludeGiftCardFund = False
        Me.UcAccountFind1.ExcludeMergedAccounts = False
        Me.UcAccountFind1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(56, 104)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowBondSiteFunds = False
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = False
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = True
        Me.UcAccountFind1.ShowResidents = True
        Me.UcAccountFind1.ShowSiteFunds = False
        Me.UcAccountFind1.Size = New System.Drawing.Size(264, 22)
        Me.UcAccountFind1.TabIndex = 2
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkPropertyLocations
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 11.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPropertyLocations.Appearance = Appearance19
        Me.chkPropertyLocations.BackColor = System.Drawing.Color.White
        Me.chkPropertyLocations.Location = New System.Drawing.Point(72, 272)
        Me.chkPropertyLocations.Name = "chkPropertyLocations"
        Me.chkPropertyLocations.Size = New System.Drawing.Size(248, 20)
        Me.chkPropertyLocations.TabIndex = 9
        Me.chkPropertyLocations.Text = "Current Property Locations"
        '
        'chkIndividualProperty
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 11.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkIndividualProperty.Appearance = Appearance20
        Me.chkIndividualProperty.BackColor = System.Drawing.Color.White
        Me.chkIndividualProperty.Location = New System.Drawing.Point(72, 296)
        Me.chkIndividualProperty.Name = "chkIndividualProperty"
        Me.chkIndividualProperty.Size = New System.Drawing.Size(248, 20)
        Me.chkIndividualProperty.TabIndex = 10
        Me.chkIndividualProperty.Text = "Property With Item #s"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance21.TextHAlignAsString = "Left"
        Me.UltraLabel6.Appearance = Appearance21
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(24, 136)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(344, 24)
        Me.UltraLabel6.TabIndex = 279
        Me.UltraLabel6.Text = "Select the Period"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance22.TextHAlignAsString = "Left"
        Me.UltraLabel7.Appearance = Appearance22
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(24, 200)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(312, 24)
        Me.UltraLabel7.TabIndex = 278
        Me.UltraLabel7.Text = "Choose the Reports"
        '
        'chkReleasedProperty
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 11.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkReleasedProperty.Appearance = Appearance23
        Me.chkReleasedProperty.BackColor = System.Drawing.Color.White
        Me.chkReleasedProperty.Location = New System.Drawing.Point(352, 224)
        Me.chkReleasedProperty.Name = "chkReleasedProperty"
        Me.chkReleasedProperty.Size = New System.Drawing.Size(248, 20)
        Me.chkReleasedProperty.TabIndex = 12
        Me.chkReleasedProperty.Text = "Released Property"
        '
        'chkActiveProperty
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 11.0!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkActiveProperty.Appearance = Appearance24
        Me.chkActiveProperty.BackColor = System.Drawing.Color.White
        Me.chkActiveProperty.Location = New System.Drawing.Point(72, 224)
        Me.chkActiveProperty.Name = "chkActiveProperty"
        Me.chkActiveProperty.Size = New System.Drawing.Size(248, 20)
        Me.chkActiveProperty.TabIndex = 5
        Me.chkActiveProperty.Text = "Active Property"
        '
        'lblAllDates
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance25.TextHAlignAsString = "Left"
        Me.lblAllDates.Appearance = Appearance25
        Me.lblAllDates.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAllDates.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllDates.Location = New System.Drawing.Point(320, 160)
        Me.lblAllDates.Name = "lblAllDates"
        Me.lblAllDates.Size = New System.Drawing.Size(64, 16)
        Me.lblAllDates.TabIndex = 319
        Me.lblAllDates.Text = "All Dates"
        '
        'chkUnassignedProperty
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 11.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkUnassignedProperty.Appearance = Appearance26
        Me.chkUnassignedProperty.BackColor = System.Drawing.Color.White
        Me.chkUnassignedProperty.Location = New System.Drawing.Point(352, 368)
        Me.chkUnassignedProperty.Name = "chkUnassignedProperty"
        Me.chkUnassignedProperty.Size = New System.Drawing.Size(248, 20)
        Me.chkUnassignedProperty.TabIndex = 18
        Me.chkUnassignedProperty.Text = "Unassigned Property"
        '
        'chkPropertyByInmate
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 11.0!
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPropertyByInmate.Appearance = Appearance27
        Me.chkPropertyByInmate.BackColor = System.Drawing.Color.White
        Me.chkPropertyByInmate.Location = New System.Drawing.Point(352, 296)
        Me.chkPropertyByInmate.Name = "chkPropertyByInmate"
        Me.chkPropertyByInmate.Size = New System.Drawing.Size(248, 20)
        Me.chkPropertyByInmate.TabIndex = 15
        Me.chkPropertyByInmate.Text = "Resident Property By Inmate"
        '
        'picSearch
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picSearch.Appearance = Appearance28
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = resources.GetObject("picSearch.Image")
        Me.picSearch.Location = New System.Drawing.Point(320, 108)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 322
        '
        'chkActivePropertyLocations
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 11.0!
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkActivePropertyLocations.Appearance = Appearance29
        Me.chkActivePropertyLocations.BackColor = System.Drawing.Color.White
        Me.chkActivePropertyLocations.Location = New System.Drawing.Point(72, 248)
        Me.chkActivePropertyLocations.Name = "chkActivePropertyLocations"
        Me.chkActivePropertyLocations.Size = New System.Drawing.Size(248, 20)
        Me.chkActivePropertyLocations.TabIndex = 6
        Me.chkActivePropertyLocations.Text = "Active Property Locations"
        '
        'chkRetiredProperty
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.FontData.Name = "Arial"
        Appearance30.FontData.SizeInPoints = 11.0!
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkRetiredProperty.Appearance = Appearance30
        Me.chkRetiredProperty.BackColor = System.Drawing.Color.White
        Me.chkRetiredProperty.Location = New System.Drawing.Point(352, 320)
        Me.chkRetiredProperty.Name = "chkRetiredProperty"
        Me.chkRetiredProperty.Size = New System.Drawing.Size(248, 20)
        Me.chkRetiredProperty.TabIndex = 16
        Me.chkRetiredProperty.Text = "Retired Property"
        '
        'chkReplacementProperty
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 11.0!
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkReplacementProperty.Appearance = Appearance31
        Me.chkReplacementProperty.BackColor = System.Drawing.Color.White
        Me.chkReplacementProperty.Location = New System.Drawing.Point(352, 272)
        Me.chkReplacementProperty.Name = "chkReplacementProperty"
        Me.chkReplacementProperty.Size = New System.Drawing.Size(248, 20)
        Me.chkReplacementProperty.TabIndex = 14
        Me.chkReplacementProperty.Text = "Replacement Property"
        '
        'chkAvailableInventory
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.FontData.Name = "Arial"
        Appearance32.FontData.SizeInPoints = 11.0!
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAvailableInventory.Appearance = Appearance32
        Me.chkAvailableInventory.BackColor = System.Drawing.Color.White
        Me.chkAvailableInventory.Location = New System.Drawing.Point(72, 456)
        Me.chkAvailableInventory.Name = "chkAvailableInventory"
        Me.chkAvailableInventory.Size = New System.Drawing.Size(248, 20)
        Me.chkAvailableInventory.TabIndex = 8
        Me.chkAvailableInventory.Text = "Available Inventory"
        '
        'chkAssignedInventory
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.FontData.Name = "Arial"
        Appearance33.FontData.SizeInPoints = 11.0!
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAssignedInventory.Appearance = Appearance33
        Me.chkAssignedInventory.BackColor = System.Drawing.Color.White
        Me.chkAssignedInventory.Location = New System.Drawing.Point(72, 432)
        Me.chkAssignedInventory.Name = "chkAssignedInventory"
        Me.chkAssignedInventory.Size = New System.Drawing.Size(248, 20)
        Me.chkAssignedInventory.TabIndex = 7
        Me.chkAssignedInventory.Text = "Assigned Inventory"
        '
        'chkReplacementInventory
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.FontData.Name = "Arial"
        Appearance34.FontData.SizeInPoints = 11.0!
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkReplacementInventory.Appearance = Appearance34
        Me.chkReplacementInventory.BackColor = System.Drawing.Color.White
        Me.chkReplacementInventory.Location = New System.Drawing.Point(352, 248)
        Me.chkReplacementInventory.Name = "chkReplacementInventory"
        Me.chkReplacementInventory.Size = New System.Drawing.Size(248, 20)
        Me.chkReplacementInventory.TabIndex = 13
        Me.chkReplacementInventory.Text = "Replacement Inventory"
        '
        'cmbInventoryLocation
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInventoryLocation.Appearance = Appearance35
        Me.cmbInventoryLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInventoryLocation.ButtonAppearance = Appearance36
        Me.cmbInventoryLocation.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbInventoryLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventoryLocation.Location = New System.Drawing.Point(336, 56)
        Me.cmbInventoryLocation.Name = "cmbInventoryLocation"
        Me.cmbInventoryLocation.Size = New System.Drawing.Size(264, 22)
        Me.cmbInventoryLocation.TabIndex = 1
        Me.cmbInventoryLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkReturnedProperty
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Arial"
        Appearance37.FontData.SizeInPoints = 11.0!
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkReturnedProperty.Appearance = Appearance37
        Me.chkReturnedProperty.BackColor = System.Drawing.Color.White
        Me.chkReturnedProperty.Location = New System.Drawing.Point(352, 344)
        Me.chkReturnedProperty.Name = "chkReturnedProperty"
        Me.chkReturnedProperty.Size = New System.Drawing.Size(248, 20)
        Me.chkReturnedProperty.TabIndex = 17
        Me.chkReturnedProperty.Text = "Returned Property"
        '
        'chkFacilityReceivedProperty
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.FontData.Name = "Arial"
        Appearance38.FontData.SizeInPoints = 11.0!
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFacilityReceivedProperty.Appearance = Appearance38
        Me.chkFacilityReceivedProperty.BackColor = System.Drawing.Color.White
        Me.chkFacilityReceivedProperty.Location = New System.Drawing.Point(72, 344)
        Me.chkFacilityReceivedProperty.Name = "chkFacilityReceivedProperty"
        Me.chkFacilityReceivedProperty.Size = New System.Drawing.Size(248, 20)
        Me.chkFacilityReceivedProperty.TabIndex = 19
        Me.chkFacilityReceivedProperty.Text = "Facility Received Property"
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
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 408)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(136, 24)
        Me.UltraLabel3.TabIndex = 323
        Me.UltraLabel3.Text = "All Groups"
        '
        'ucPropertyReports
        '
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.chkFacilityReceivedProperty)
        Me.Controls.Add(Me.chkReturnedProperty)
        Me.Controls.Add(Me.cmbInventoryLocation)
        Me.Controls.Add(Me.chkReplacementInventory)
        Me.Controls.Add(Me.chkAssignedInventory)
        Me.Controls.Add(Me.chkAvailableInventory)
        Me.Controls.Add(Me.chkReplacementProperty)
        Me.Controls.Add(Me.chkRetiredProperty)
        Me.Controls.Add(Me.chkActivePropertyLocations)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.chkPropertyByInmate)
        Me.Controls.Add(Me.chkUnassignedProperty)
        Me.Controls.Add(Me.lblAllDates)
        Me.Controls.Add(Me.chkActiveProperty)
        Me.Controls.Add(Me.chkReleasedProperty)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.chkIndividualProperty)
        Me.Controls.Add(Me.chkPropertyLocations)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.cmbGroups)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.chkAllProperty)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucPropertyReports"
        Me.Size = New System.Drawing.Size(608, 528)
        CType(Me.chkAllProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPropertyLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIndividualProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReleasedProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActiveProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnassignedProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPropertyByInmate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActivePropertyLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRetiredProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReplacementProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAvailableInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAssignedInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReplacementInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInventoryLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReturnedProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFacilityReceivedProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbGroups As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UcAccountFind1 As ucAccountFind
    Friend WithEvents chkPropertyLocations As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIndividualProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkReleasedProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkActiveProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblAllDates As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUnassignedProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPropertyByInmate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkActivePropertyLocations As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRetiredProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkReplacementProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAvailableInventory As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAssignedInventory As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkReplacementInventory As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbInventoryLocation As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkReturnedProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFacilityReceivedProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
End Class
