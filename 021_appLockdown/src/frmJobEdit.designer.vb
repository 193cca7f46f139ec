<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobEdit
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayGradeID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GradeLevel", -1, Nothing, 612021391, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 612021391, 1, 0)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayRate")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DaysUntilPromotion")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsAutoPromote")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pay", 0, Nothing, 612021391, 2, 0)
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Grid", 612021391)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobEdit))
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
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResident = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridPayGrades = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblEdit = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAdd = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDelete = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBotBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblRightBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDefaultDays = New Infragistics.Win.Misc.UltraLabel()
        Me.picInactive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblInactive = New Infragistics.Win.Misc.UltraLabel()
        Me.lblActive = New Infragistics.Win.Misc.UltraLabel()
        Me.picActive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblRent = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFacility = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbFacilities = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkPreloadDays = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmRentPercent = New appLockdown.ucIntegerEdit()
        Me.nmDefaultDays = New appLockdown.ucIntegerEdit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPayGrades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFacilities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPreloadDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmRentPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDefaultDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel6
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance1
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel6.HotTrackAppearance = Appearance2
        Me.UltraLabel6.Location = New System.Drawing.Point(-200, 272)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(100, 24)
        Me.UltraLabel6.TabIndex = 408
        Me.UltraLabel6.Text = "Enable"
        Me.UltraLabel6.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = My.Resources.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(168, 287)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(304, 287)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 9
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance5
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 40)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel4.TabIndex = 402
        Me.UltraLabel4.Text = "Name:"
        '
        'txtName
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.TextVAlignAsString = "Middle"
        Me.txtName.Appearance = Appearance6
        Me.txtName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(128, 40)
        Me.txtName.MaxLength = 40
        Me.txtName.Multiline = True
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(312, 22)
        Me.txtName.TabIndex = 1
        Me.txtName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance7.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance7
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(226, 24)
        Me.UltraLabel5.TabIndex = 401
        Me.UltraLabel5.Text = "Edit Job"
        '
        'lblResident
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblResident.Appearance = Appearance8
        Me.lblResident.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResident.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResident.Location = New System.Drawing.Point(32, 16)
        Me.lblResident.Name = "lblResident"
        Me.lblResident.Size = New System.Drawing.Size(104, 24)
        Me.lblResident.TabIndex = 392
        Me.lblResident.Text = "Resident:"
        Me.lblResident.Visible = False
        '
        'lblBackGround
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackGround.Appearance = Appearance9
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(560, 332)
        Me.lblBackGround.TabIndex = 391
        '
        'UltraLabel7
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance10
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel7.HotTrackAppearance = Appearance11
        Me.UltraLabel7.Location = New System.Drawing.Point(-192, 296)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(101, 24)
        Me.UltraLabel7.TabIndex = 406
        Me.UltraLabel7.Text = "Enable"
        Me.UltraLabel7.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'gridPayGrades
        '
        Me.gridPayGrades.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPayGrades.Cursor = System.Windows.Forms.Cursors.Default
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.gridPayGrades.DisplayLayout.Appearance = Appearance12
        Me.gridPayGrades.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 55
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 55
        UltraGridColumn3.Header.Caption = "Level"
        UltraGridColumn3.Width = 62
        UltraGridColumn4.Width = 250
        UltraGridColumn5.Header.Caption = "Rate"
        UltraGridColumn5.Header.VisiblePosition = 6
        UltraGridColumn5.Width = 72
        UltraGridColumn6.Header.VisiblePosition = 4
        UltraGridColumn6.Width = 65
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridColumn7.Width = 60
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance13.TextHAlignAsString = "Right"
        UltraGridColumn8.CellAppearance = Appearance13
        UltraGridColumn8.Header.Caption = "Rate"
        UltraGridColumn8.Width = 88
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        UltraGridGroup1.Header.Caption = "Pay Levels"
        UltraGridGroup1.Key = "Grid"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridPayGrades.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridPayGrades.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.gridPayGrades.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridPayGrades.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridPayGrades.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridPayGrades.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.gridPayGrades.DisplayLayout.Override.CardAreaAppearance = Appearance14
        Me.gridPayGrades.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridPayGrades.DisplayLayout.Override.CellPadding = 0
        Me.gridPayGrades.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 10.0!
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.TextHAlignAsString = "Center"
        Me.gridPayGrades.DisplayLayout.Override.HeaderAppearance = Appearance15
        Me.gridPayGrades.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridPayGrades.DisplayLayout.Override.RowAlternateAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BorderColor = System.Drawing.Color.LightGray
        Appearance17.TextVAlignAsString = "Middle"
        Me.gridPayGrades.DisplayLayout.Override.RowAppearance = Appearance17
        Me.gridPayGrades.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance18.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance18.BorderColor = System.Drawing.Color.Black
        Appearance18.ForeColor = System.Drawing.Color.Black
        Me.gridPayGrades.DisplayLayout.Override.SelectedRowAppearance = Appearance18
        Me.gridPayGrades.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPayGrades.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPayGrades.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridPayGrades.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Me.gridPayGrades.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridPayGrades.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridPayGrades.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridPayGrades.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridPayGrades.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.gridPayGrades.Location = New System.Drawing.Point(32, 128)
        Me.gridPayGrades.Name = "gridPayGrades"
        Me.gridPayGrades.Size = New System.Drawing.Size(400, 120)
        Me.gridPayGrades.TabIndex = 4
        Me.gridPayGrades.TabStop = False
        Me.gridPayGrades.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblEdit
        '
        Me.lblEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance19.Image = resources.GetObject("Appearance19.Image")
        Appearance19.TextHAlignAsString = "Center"
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblEdit.Appearance = Appearance19
        Me.lblEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEdit.HotTrackAppearance = Appearance20
        Me.lblEdit.Location = New System.Drawing.Point(440, 168)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(56, 24)
        Me.lblEdit.TabIndex = 6
        Me.lblEdit.Text = "Edit"
        Me.lblEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblAdd
        '
        Me.lblAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance21.Image = resources.GetObject("Appearance21.Image")
        Appearance21.TextHAlignAsString = "Center"
        Appearance21.TextVAlignAsString = "Middle"
        Me.lblAdd.Appearance = Appearance21
        Me.lblAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAdd.HotTrackAppearance = Appearance22
        Me.lblAdd.Location = New System.Drawing.Point(440, 136)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(56, 24)
        Me.lblAdd.TabIndex = 5
        Me.lblAdd.Text = "Add"
        Me.lblAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblDelete
        '
        Me.lblDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance23.Image = resources.GetObject("Appearance23.Image")
        Appearance23.TextHAlignAsString = "Center"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lblDelete.Appearance = Appearance23
        Me.lblDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDelete.HotTrackAppearance = Appearance24
        Me.lblDelete.Location = New System.Drawing.Point(440, 200)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(56, 24)
        Me.lblDelete.TabIndex = 7
        Me.lblDelete.Text = "Delete"
        Me.lblDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblBotBorder
        '
        Me.lblBotBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBotBorder.Appearance = Appearance25
        Me.lblBotBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblBotBorder.Location = New System.Drawing.Point(32, 255)
        Me.lblBotBorder.Name = "lblBotBorder"
        Me.lblBotBorder.Size = New System.Drawing.Size(473, 1)
        Me.lblBotBorder.TabIndex = 413
        '
        'lblRightBorder
        '
        Me.lblRightBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(165, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblRightBorder.Appearance = Appearance26
        Me.lblRightBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblRightBorder.Location = New System.Drawing.Point(504, 128)
        Me.lblRightBorder.Name = "lblRightBorder"
        Me.lblRightBorder.Size = New System.Drawing.Size(3, 128)
        Me.lblRightBorder.TabIndex = 414
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(165, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance27
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel1.Location = New System.Drawing.Point(32, 128)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(3, 127)
        Me.UltraLabel1.TabIndex = 415
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance28
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 127)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(473, 1)
        Me.UltraLabel2.TabIndex = 416
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(165, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance29
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel3.Location = New System.Drawing.Point(432, 128)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(3, 128)
        Me.UltraLabel3.TabIndex = 417
        '
        'lblDefaultDays
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.DimGray
        Me.lblDefaultDays.Appearance = Appearance30
        Me.lblDefaultDays.BackColorInternal = System.Drawing.Color.White
        Me.lblDefaultDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultDays.Location = New System.Drawing.Point(16, 72)
        Me.lblDefaultDays.Name = "lblDefaultDays"
        Me.lblDefaultDays.Size = New System.Drawing.Size(120, 21)
        Me.lblDefaultDays.TabIndex = 419
        Me.lblDefaultDays.Text = "Default Days:"
        '
        'picInactive
        '
        Me.picInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picInactive.Appearance = Appearance31
        Me.picInactive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInactive.Image = resources.GetObject("picInactive.Image")
        Me.picInactive.Location = New System.Drawing.Point(440, 8)
        Me.picInactive.Name = "picInactive"
        Me.picInactive.Size = New System.Drawing.Size(23, 23)
        Me.picInactive.TabIndex = 421
        Me.picInactive.Visible = False
        '
        'lblInactive
        '
        Me.lblInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance32.TextHAlignAsString = "Left"
        Me.lblInactive.Appearance = Appearance32
        Me.lblInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInactive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInactive.Location = New System.Drawing.Point(464, 8)
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Size = New System.Drawing.Size(104, 32)
        Me.lblInactive.TabIndex = 420
        Me.lblInactive.Text = "Inactive"
        Me.lblInactive.Visible = False
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance33.TextHAlignAsString = "Left"
        Me.lblActive.Appearance = Appearance33
        Me.lblActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblActive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActive.Location = New System.Drawing.Point(464, 8)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(80, 32)
        Me.lblActive.TabIndex = 422
        Me.lblActive.Text = "Active"
        '
        'picActive
        '
        Me.picActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picActive.Appearance = Appearance34
        Me.picActive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picActive.Image = resources.GetObject("picActive.Image")
        Me.picActive.Location = New System.Drawing.Point(440, 8)
        Me.picActive.Name = "picActive"
        Me.picActive.Size = New System.Drawing.Size(23, 23)
        Me.picActive.TabIndex = 423
        '
        'lblRent
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance35.ForeColor = System.Drawing.Color.DimGray
        Me.lblRent.Appearance = Appearance35
        Me.lblRent.BackColorInternal = System.Drawing.Color.White
        Me.lblRent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRent.Location = New System.Drawing.Point(16, 96)
        Me.lblRent.Name = "lblRent"
        Me.lblRent.Size = New System.Drawing.Size(120, 21)
        Me.lblRent.TabIndex = 425
        Me.lblRent.Text = "Rent Collection:"
        '
        'UltraLabel8
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance36.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance36
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(176, 98)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(16, 21)
        Me.UltraLabel8.TabIndex = 426
        Me.UltraLabel8.Text = "%"
        '
        'lblFacility
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.ForeColor = System.Drawing.Color.DimGray
        Appearance37.TextHAlignAsString = "Left"
        Me.lblFacility.Appearance = Appearance37
        Me.lblFacility.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFacility.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFacility.Location = New System.Drawing.Point(200, 72)
        Me.lblFacility.Name = "lblFacility"
        Me.lblFacility.Size = New System.Drawing.Size(56, 32)
        Me.lblFacility.TabIndex = 428
        Me.lblFacility.Text = "Facility:"
        '
        'cmbFacilities
        '
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFacilities.Appearance = Appearance38
        Me.cmbFacilities.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbFacilities.ButtonAppearance = Appearance39
        Me.cmbFacilities.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbFacilities.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFacilities.Location = New System.Drawing.Point(256, 72)
        Me.cmbFacilities.Name = "cmbFacilities"
        Me.cmbFacilities.Size = New System.Drawing.Size(184, 22)
        Me.cmbFacilities.TabIndex = 427
        Me.cmbFacilities.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkPreloadDays
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.FontData.Name = "Arial"
        Appearance40.FontData.SizeInPoints = 10.0!
        Appearance40.ForeColor = System.Drawing.Color.DimGray
        Me.chkPreloadDays.Appearance = Appearance40
        Me.chkPreloadDays.BackColor = System.Drawing.Color.White
        Me.chkPreloadDays.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkPreloadDays.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPreloadDays.Location = New System.Drawing.Point(200, 96)
        Me.chkPreloadDays.Name = "chkPreloadDays"
        Me.chkPreloadDays.Size = New System.Drawing.Size(120, 16)
        Me.chkPreloadDays.TabIndex = 429
        Me.chkPreloadDays.Text = "Preload Days:"
        Me.chkPreloadDays.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'nmRentPercent
        '
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance41.ForeColor = System.Drawing.Color.Black
        Appearance41.TextHAlignAsString = "Right"
        Me.nmRentPercent.Appearance = Appearance41
        Me.nmRentPercent.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmRentPercent.CurrencyDisplay = False
        Me.nmRentPercent.DisplayZero = False
        Me.nmRentPercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmRentPercent.ForeColor = System.Drawing.Color.Black
        Me.nmRentPercent.Location = New System.Drawing.Point(128, 96)
        Me.nmRentPercent.MaxValue = 100.0R
        Me.nmRentPercent.MinValue = 0.0R
        Me.nmRentPercent.Name = "nmRentPercent"
        Me.nmRentPercent.Size = New System.Drawing.Size(48, 22)
        Me.nmRentPercent.TabIndex = 3
        Me.nmRentPercent.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmRentPercent.Value = CType(0, Long)
        '
        'nmDefaultDays
        '
        Appearance42.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance42.ForeColor = System.Drawing.Color.Black
        Appearance42.TextHAlignAsString = "Right"
        Me.nmDefaultDays.Appearance = Appearance42
        Me.nmDefaultDays.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmDefaultDays.CurrencyDisplay = False
        Me.nmDefaultDays.DisplayZero = False
        Me.nmDefaultDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmDefaultDays.ForeColor = System.Drawing.Color.Black
        Me.nmDefaultDays.Location = New System.Drawing.Point(128, 72)
        Me.nmDefaultDays.MaxValue = 999999.0R
        Me.nmDefaultDays.MinValue = 0.0R
        Me.nmDefaultDays.Name = "nmDefaultDays"
        Me.nmDefaultDays.Size = New System.Drawing.Size(48, 22)
        Me.nmDefaultDays.TabIndex = 2
        Me.nmDefaultDays.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmDefaultDays.Value = CType(0, Long)
        '
        'frmJobEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 332)
        Me.Controls.Add(Me.chkPreloadDays)
        Me.Controls.Add(Me.lblFacility)
        Me.Controls.Add(Me.cmbFacilities)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.nmRentPercent)
        Me.Controls.Add(Me.lblRent)
        Me.Controls.Add(Me.picActive)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.picInactive)
        Me.Controls.Add(Me.lblInactive)
        Me.Controls.Add(Me.nmDefaultDays)
        Me.Controls.Add(Me.lblDefaultDays)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblRightBorder)
        Me.Controls.Add(Me.lblBotBorder)
        Me.Controls.Add(Me.lblEdit)
        Me.Controls.Add(Me.lblAdd)
        Me.Controls.Add(Me.lblDelete)
        Me.Controls.Add(Me.gridPayGrades)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblResident)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.lblBackGround)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmJobEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Job"
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPayGrades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFacilities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPreloadDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmRentPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDefaultDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdd As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDelete As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridPayGrades As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblBotBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRightBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmDefaultDays As appLockdown.ucIntegerEdit
    Friend WithEvents picInactive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblInactive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblActive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picActive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblDefaultDays As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRent As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmRentPercent As appLockdown.ucIntegerEdit
    Friend WithEvents lblFacility As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbFacilities As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkPreloadDays As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
