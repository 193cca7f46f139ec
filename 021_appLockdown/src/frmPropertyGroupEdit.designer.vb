<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertyGroupEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtItemDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtCourtDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.timStartup = New System.Windows.Forms.Timer(Me.components)
        Me.lblResident = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel()
        Me.chkAllowDuplicates = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPreBuiltLocations = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkZeroValueUponAssignment = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGivenResidentOnRelease = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmReplacementDays = New ucIntegerEdit()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkFacilityProvided = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInventoryTracking = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbReturnGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblCounty = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtItemDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCourtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllowDuplicates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPreBuiltLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkZeroValueUponAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGivenResidentOnRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmReplacementDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFacilityProvided, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInventoryTracking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReturnGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = My.Resources.check24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance1
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(144, 306)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(320, 306)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 10
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance3
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 48)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel4.TabIndex = 381
        Me.UltraLabel4.Text = "Group Name:"
        '
        'txtItemDescription
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance4.TextVAlignAsString = "Middle"
        Me.txtItemDescription.Appearance = Appearance4
        Me.txtItemDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemDescription.Location = New System.Drawing.Point(152, 48)
        Me.txtItemDescription.MaxLength = 100
        Me.txtItemDescription.Multiline = True
        Me.txtItemDescription.Name = "txtItemDescription"
        Me.txtItemDescription.Size = New System.Drawing.Size(320, 22)
        Me.txtItemDescription.TabIndex = 0
        Me.txtItemDescription.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance5.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance5
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel5.TabIndex = 379
        Me.UltraLabel5.Text = "Property Group"
        '
        'dtCourtDate
        '
        Me.dtCourtDate.AllowNull = False
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtCourtDate.Appearance = Appearance6
        Me.dtCourtDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtCourtDate.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtCourtDate.DateButtonAppearance = Appearance7
        Me.dtCourtDate.DateButtons.Add(DateButton1)
        Appearance8.BackColor = System.Drawing.Color.White
        Me.dtCourtDate.DropDownAppearance = Appearance8
        Me.dtCourtDate.Format = "MM/dd/yyyy"
        Me.dtCourtDate.Location = New System.Drawing.Point(608, 384)
        Me.dtCourtDate.Name = "dtCourtDate"
        Me.dtCourtDate.NonAutoSizeHeight = 23
        Me.dtCourtDate.Size = New System.Drawing.Size(104, 21)
        Me.dtCourtDate.TabIndex = 372
        Me.dtCourtDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtCourtDate.Value = New Date(2012, 11, 19, 0, 0, 0, 0)
        Me.dtCourtDate.Visible = False
        '
        'timStartup
        '
        Me.timStartup.Interval = 10
        '
        'lblResident
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.lblResident.Appearance = Appearance9
        Me.lblResident.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResident.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResident.Location = New System.Drawing.Point(32, 16)
        Me.lblResident.Name = "lblResident"
        Me.lblResident.Size = New System.Drawing.Size(104, 24)
        Me.lblResident.TabIndex = 375
        Me.lblResident.Text = "Resident:"
        Me.lblResident.Visible = False
        '
        'lblBackGround
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackGround.Appearance = Appearance10
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(538, 356)
        Me.lblBackGround.TabIndex = 374
        '
        'chkAllowDuplicates
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 10.0!
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.chkAllowDuplicates.Appearance = Appearance11
        Me.chkAllowDuplicates.BackColor = System.Drawing.Color.White
        Me.chkAllowDuplicates.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkAllowDuplicates.Location = New System.Drawing.Point(152, 104)
        Me.chkAllowDuplicates.Name = "chkAllowDuplicates"
        Me.chkAllowDuplicates.Size = New System.Drawing.Size(224, 16)
        Me.chkAllowDuplicates.TabIndex = 2
        Me.chkAllowDuplicates.Text = "Allow Duplicate Item Numbers"
        Me.chkAllowDuplicates.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkPreBuiltLocations
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 10.0!
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.chkPreBuiltLocations.Appearance = Appearance12
        Me.chkPreBuiltLocations.BackColor = System.Drawing.Color.White
        Me.chkPreBuiltLocations.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkPreBuiltLocations.Location = New System.Drawing.Point(152, 120)
        Me.chkPreBuiltLocations.Name = "chkPreBuiltLocations"
        Me.chkPreBuiltLocations.Size = New System.Drawing.Size(224, 16)
        Me.chkPreBuiltLocations.TabIndex = 3
        Me.chkPreBuiltLocations.Text = "Limit to Pre-Entered Locations"
        Me.chkPreBuiltLocations.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkZeroValueUponAssignment
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 10.0!
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.chkZeroValueUponAssignment.Appearance = Appearance13
        Me.chkZeroValueUponAssignment.BackColor = System.Drawing.Color.White
        Me.chkZeroValueUponAssignment.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkZeroValueUponAssignment.Location = New System.Drawing.Point(152, 136)
        Me.chkZeroValueUponAssignment.Name = "chkZeroValueUponAssignment"
        Me.chkZeroValueUponAssignment.Size = New System.Drawing.Size(224, 16)
        Me.chkZeroValueUponAssignment.TabIndex = 4
        Me.chkZeroValueUponAssignment.Text = "Zero Value Upon Assignment"
        Me.chkZeroValueUponAssignment.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkGivenResidentOnRelease
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.chkGivenResidentOnRelease.Appearance = Appearance14
        Me.chkGivenResidentOnRelease.BackColor = System.Drawing.Color.White
        Me.chkGivenResidentOnRelease.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkGivenResidentOnRelease.Location = New System.Drawing.Point(152, 152)
        Me.chkGivenResidentOnRelease.Name = "chkGivenResidentOnRelease"
        Me.chkGivenResidentOnRelease.Size = New System.Drawing.Size(224, 16)
        Me.chkGivenResidentOnRelease.TabIndex = 5
        Me.chkGivenResidentOnRelease.Text = "Given to Resident on Release"
        Me.chkGivenResidentOnRelease.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'nmReplacementDays
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance15.ForeColor = System.Drawing.Color.Black
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.nmReplacementDays.Appearance = Appearance15
        Me.nmReplacementDays.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmReplacementDays.CurrencyDisplay = False
        Me.nmReplacementDays.DisplayZero = False
        Me.nmReplacementDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmReplacementDays.ForeColor = System.Drawing.Color.Black
        Me.nmReplacementDays.Location = New System.Drawing.Point(320, 200)
        Me.nmReplacementDays.MaxLength = 10
        Me.nmReplacementDays.MaxValue = 1000000.0R
        Me.nmReplacementDays.MinValue = 0.0R
        Me.nmReplacementDays.Name = "nmReplacementDays"
        Me.nmReplacementDays.Size = New System.Drawing.Size(96, 22)
        Me.nmReplacementDays.TabIndex = 7
        Me.nmReplacementDays.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmReplacementDays.Value = CType(0, Long)
        '
        'UltraLabel1
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance16
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(152, 200)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(144, 24)
        Me.UltraLabel1.TabIndex = 391
        Me.UltraLabel1.Text = "Replacement Days:"
        '
        'chkFacilityProvided
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 10.0!
        Appearance17.ForeColor = System.Drawing.Color.DimGray
        Me.chkFacilityProvided.Appearance = Appearance17
        Me.chkFacilityProvided.BackColor = System.Drawing.Color.White
        Me.chkFacilityProvided.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkFacilityProvided.Location = New System.Drawing.Point(152, 88)
        Me.chkFacilityProvided.Name = "chkFacilityProvided"
        Me.chkFacilityProvided.Size = New System.Drawing.Size(224, 16)
        Me.chkFacilityProvided.TabIndex = 1
        Me.chkFacilityProvided.Text = "Facility Provided"
        Me.chkFacilityProvided.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkInventoryTracking
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 10.0!
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Me.chkInventoryTracking.Appearance = Appearance18
        Me.chkInventoryTracking.BackColor = System.Drawing.Color.White
        Me.chkInventoryTracking.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkInventoryTracking.Location = New System.Drawing.Point(152, 168)
        Me.chkInventoryTracking.Name = "chkInventoryTracking"
        Me.chkInventoryTracking.Size = New System.Drawing.Size(224, 16)
        Me.chkInventoryTracking.TabIndex = 6
        Me.chkInventoryTracking.Text = "Strict Inventory Tracking"
        Me.chkInventoryTracking.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbReturnGroup
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance19.TextVAlignAsString = "Middle"
        Me.cmbReturnGroup.Appearance = Appearance19
        Me.cmbReturnGroup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.SystemColors.Control
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbReturnGroup.ButtonAppearance = Appearance20
        Me.cmbReturnGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbReturnGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReturnGroup.Location = New System.Drawing.Point(152, 264)
        Me.cmbReturnGroup.Name = "cmbReturnGroup"
        Me.cmbReturnGroup.Size = New System.Drawing.Size(320, 22)
        Me.cmbReturnGroup.TabIndex = 8
        Me.cmbReturnGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCounty
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.lblCounty.Appearance = Appearance21
        Me.lblCounty.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounty.Location = New System.Drawing.Point(152, 240)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(144, 24)
        Me.lblCounty.TabIndex = 393
        Me.lblCounty.Text = "Returns to Group:"
        '
        'frmPropertyGroupEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(538, 356)
        Me.Controls.Add(Me.cmbReturnGroup)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.chkInventoryTracking)
        Me.Controls.Add(Me.chkFacilityProvided)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.nmReplacementDays)
        Me.Controls.Add(Me.chkGivenResidentOnRelease)
        Me.Controls.Add(Me.chkZeroValueUponAssignment)
        Me.Controls.Add(Me.chkPreBuiltLocations)
        Me.Controls.Add(Me.chkAllowDuplicates)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.txtItemDescription)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.dtCourtDate)
        Me.Controls.Add(Me.lblResident)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblBackGround)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPropertyGroupEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Property Group"
        CType(Me.txtItemDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCourtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllowDuplicates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPreBuiltLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkZeroValueUponAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGivenResidentOnRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmReplacementDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFacilityProvided, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInventoryTracking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReturnGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtCourtDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents timStartup As Timer
    Friend WithEvents lblResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtItemDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkAllowDuplicates As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPreBuiltLocations As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkZeroValueUponAssignment As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGivenResidentOnRelease As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmReplacementDays As ucIntegerEdit
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkFacilityProvided As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInventoryTracking As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblCounty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbReturnGroup As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
