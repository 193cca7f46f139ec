<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucWorkReleasePayment
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Employer", 0, Nothing, 625638876, 1, 0)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pay", 1, Nothing, 625638876, 0, 0)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Date", 2, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TimeIn", 3, Nothing, 625638876, 3, 0)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Time Out", 4, Nothing, 625638876, 2, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Work Schedule", 625638876)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucWorkReleasePayment))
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
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridResidents = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblPickInmate = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.chkChargeWRFee = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblFeeOverride = New Infragistics.Win.Misc.UltraLabel()
        Me.chkFeePercentOverride = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lnkDeductions = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPayDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblEmployer = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHoursWorked = New Infragistics.Win.Misc.UltraLabel()
        Me.nmHoursWorked = New appLockdown.ucIntegerEdit()
        Me.cmbEmployer = New appLockdown.ucAccountFind()
        Me.nmFeePercent = New appLockdown.ucIntegerEdit()
        Me.UcAdd1 = New appLockdown.ucAdd()
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.Residents = New libLockdown.FinancialEntityList()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChargeWRFee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFeePercentOverride, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmHoursWorked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEmployer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFeePercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.dtStartDate.AllowNull = False
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.dtStartDate.Appearance = Appearance1
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.SystemColors.Control
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance2
        Me.dtStartDate.DateButtons.Add(DateButton1)
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(144, 40)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 1
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2016, 4, 22, 0, 0, 0, 0)
        Me.dtStartDate.Visible = False
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance3.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance3
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 12.25!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 40)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel5.TabIndex = 368
        Me.UltraLabel5.Text = "Select the Day:"
        Me.UltraLabel5.Visible = False
        Me.gridResidents.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gridResidents.Cursor = System.Windows.Forms.Cursors.Default
        Appearance4.BackColor = System.Drawing.Color.White
        Me.gridResidents.DisplayLayout.Appearance = Appearance4
        Me.gridResidents.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn1.Width = 348
        UltraGridColumn2.DataType = GetType(Boolean)
        UltraGridColumn2.Width = 49
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 111
        UltraGridColumn4.DataType = GetType(Date)
        UltraGridColumn4.Format = "MM/dd/yyyy hh:mm tt"
        UltraGridColumn4.Header.Caption = "Time In"
        UltraGridColumn4.Width = 165
        UltraGridColumn5.DataType = GetType(Date)
        UltraGridColumn5.Format = "MM/dd/yyyy hh:mm tt"
        UltraGridColumn5.Width = 171
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        UltraGridGroup1.Key = "Work Schedule"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridResidents.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridResidents.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridResidents.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridResidents.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResidents.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResidents.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.gridResidents.DisplayLayout.Override.CardAreaAppearance = Appearance5
        Me.gridResidents.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridResidents.DisplayLayout.Override.CellPadding = 0
        Me.gridResidents.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance6.BackColor = System.Drawing.Color.FromArgb(120, 148, 231)
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 10.0!
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.TextHAlignAsString = "Center"
        Me.gridResidents.DisplayLayout.Override.HeaderAppearance = Appearance6
        Me.gridResidents.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance7.BackColor = System.Drawing.Color.FromArgb(243, 243, 232)
        Me.gridResidents.DisplayLayout.Override.RowAlternateAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.Color.LightGray
        Appearance8.TextVAlignAsString = "Middle"
        Me.gridResidents.DisplayLayout.Override.RowAppearance = Appearance8
        Me.gridResidents.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance9.BorderColor = System.Drawing.Color.Black
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.gridResidents.DisplayLayout.Override.SelectedRowAppearance = Appearance9
        Me.gridResidents.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResidents.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridResidents.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance10.BackColor = System.Drawing.Color.FromArgb(228, 228, 235)
        ScrollBarLook1.Appearance = Appearance10
        Me.gridResidents.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridResidents.DisplayLayout.Scrollbars = CType(2, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.gridResidents.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.gridResidents.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridResidents.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridResidents.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridResidents.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.gridResidents.Location = New System.Drawing.Point(16, 96)
        Me.gridResidents.Name = "gridResidents"
        Me.gridResidents.Size = New System.Drawing.Size(752, 248)
        Me.gridResidents.TabIndex = 4
        Me.gridResidents.TabStop = False
        Me.gridResidents.UpdateMode = CType(3, Infragistics.Win.UltraWinGrid.UpdateMode)
        Me.gridResidents.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance11.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance11.Image = My.Resources.Resources.delete24
        Appearance11.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.CmdClose.Appearance = Appearance11
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(344, 575)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(104, 40)
        Me.CmdClose.TabIndex = 7
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Me.lblPickInmate.Appearance = Appearance12
        Me.lblPickInmate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPickInmate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPickInmate.Location = New System.Drawing.Point(8, 64)
        Me.lblPickInmate.Name = "lblPickInmate"
        Me.lblPickInmate.Size = New System.Drawing.Size(128, 24)
        Me.lblPickInmate.TabIndex = 361
        Me.lblPickInmate.Text = "Resident:"
        Me.cmdSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance13.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance13.Image = My.Resources.Resources.check24
        Appearance13.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdSave.Appearance = Appearance13
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(168, 575)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 40)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel2.Appearance = Appearance14
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(800, 623)
        Me.UltraLabel2.TabIndex = 358
        Me.dtEnd.AllowNull = False
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.dtEnd.Appearance = Appearance15
        Me.dtEnd.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEnd.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEnd.DateButtonAppearance = Appearance16
        Me.dtEnd.DateButtons.Add(DateButton2)
        Me.dtEnd.Format = "MM/dd/yyyy"
        Me.dtEnd.Location = New System.Drawing.Point(288, 40)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.NonAutoSizeHeight = 23
        Me.dtEnd.Size = New System.Drawing.Size(104, 21)
        Me.dtEnd.TabIndex = 2
        Me.dtEnd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEnd.Value = New Date(2016, 4, 22, 0, 0, 0, 0)
        Me.dtEnd.Visible = False
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance17.TextHAlignAsString = "Left"
        Me.UltraLabel1.Appearance = Appearance17
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 12.25!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel1.Location = New System.Drawing.Point(256, 40)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(24, 24)
        Me.UltraLabel1.TabIndex = 371
        Me.UltraLabel1.Text = "to"
        Me.UltraLabel1.Visible = False
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance18.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance18
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(288, 24)
        Me.UltraLabel3.TabIndex = 372
        Me.UltraLabel3.Text = "Work Release Paychecks"
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picSearch.Appearance = Appearance19
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = resources.GetObject("picSearch.Image")
        Me.picSearch.Location = New System.Drawing.Point(504, 72)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 373
        Me.chkChargeWRFee.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance20.BackColor = System.Drawing.Color.FromArgb(231, 248, 231)
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(211, 241, 211)
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 8.0!
        Me.chkChargeWRFee.Appearance = Appearance20
        Me.chkChargeWRFee.BackColor = System.Drawing.Color.FromArgb(231, 248, 231)
        Me.chkChargeWRFee.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkChargeWRFee.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkChargeWRFee.Checked = True
        Me.chkChargeWRFee.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkChargeWRFee.Location = New System.Drawing.Point(616, 424)
        Me.chkChargeWRFee.Name = "chkChargeWRFee"
        Me.chkChargeWRFee.Size = New System.Drawing.Size(104, 16)
        Me.chkChargeWRFee.TabIndex = 374
        Me.chkChargeWRFee.TabStop = False
        Me.chkChargeWRFee.Text = "Charge WR Fee"
        Me.lblFeeOverride.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance21.BackColor = System.Drawing.Color.FromArgb(231, 248, 231)
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(211, 241, 211)
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance21.TextHAlignAsString = "Center"
        Me.lblFeeOverride.Appearance = Appearance21
        Me.lblFeeOverride.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFeeOverride.Enabled = False
        Me.lblFeeOverride.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeeOverride.Location = New System.Drawing.Point(624, 508)
        Me.lblFeeOverride.Name = "lblFeeOverride"
        Me.lblFeeOverride.Size = New System.Drawing.Size(48, 15)
        Me.lblFeeOverride.TabIndex = 376
        Me.lblFeeOverride.Text = "Fee %"
        Me.chkFeePercentOverride.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance22.BackColor = System.Drawing.Color.FromArgb(231, 248, 231)
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(211, 241, 211)
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 8.0!
        Me.chkFeePercentOverride.Appearance = Appearance22
        Me.chkFeePercentOverride.BackColor = System.Drawing.Color.FromArgb(231, 248, 231)
        Me.chkFeePercentOverride.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFeePercentOverride.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFeePercentOverride.Location = New System.Drawing.Point(616, 480)
        Me.chkFeePercentOverride.Name = "chkFeePercentOverride"
        Me.chkFeePercentOverride.Size = New System.Drawing.Size(104, 16)
        Me.chkFeePercentOverride.TabIndex = 377
        Me.chkFeePercentOverride.TabStop = False
        Me.chkFeePercentOverride.Text = "Override Fee %"
        Me.lnkDeductions.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance23.BackColor = System.Drawing.Color.FromArgb(231, 248, 231)
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(211, 241, 211)
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(63, 92, 150)
        Appearance23.TextHAlignAsString = "Center"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lnkDeductions.Appearance = Appearance23
        Me.lnkDeductions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lnkDeductions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Me.lnkDeductions.HotTrackAppearance = Appearance24
        Me.lnkDeductions.Location = New System.Drawing.Point(616, 424)
        Me.lnkDeductions.Name = "lnkDeductions"
        Me.lnkDeductions.Size = New System.Drawing.Size(104, 24)
        Me.lnkDeductions.TabIndex = 378
        Me.lnkDeductions.Text = "Deductions"
        Me.lnkDeductions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lnkDeductions.Visible = False
        Me.chkPayDebt.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance25.BackColor = System.Drawing.Color.FromArgb(231, 248, 231)
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(211, 241, 211)
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 8.0!
        Me.chkPayDebt.Appearance = Appearance25
        Me.chkPayDebt.BackColor = System.Drawing.Color.FromArgb(231, 248, 231)
        Me.chkPayDebt.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPayDebt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPayDebt.Location = New System.Drawing.Point(616, 536)
        Me.chkPayDebt.Name = "chkPayDebt"
        Me.chkPayDebt.Size = New System.Drawing.Size(104, 16)
        Me.chkPayDebt.TabIndex = 379
        Me.chkPayDebt.TabStop = False
        Me.chkPayDebt.Text = "Pay Debt"
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Me.lblEmployer.Appearance = Appearance26
        Me.lblEmployer.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEmployer.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployer.Location = New System.Drawing.Point(8, 96)
        Me.lblEmployer.Name = "lblEmployer"
        Me.lblEmployer.Size = New System.Drawing.Size(128, 24)
        Me.lblEmployer.TabIndex = 390
        Me.lblEmployer.Text = "Employer:"
        Me.lblEmployer.Visible = False
        Me.lblHoursWorked.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance27.BackColor = System.Drawing.Color.FromArgb(231, 248, 231)
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(211, 241, 211)
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance27.TextHAlignAsString = "Left"
        Me.lblHoursWorked.Appearance = Appearance27
        Me.lblHoursWorked.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHoursWorked.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoursWorked.Location = New System.Drawing.Point(616, 452)
        Me.lblHoursWorked.Name = "lblHoursWorked"
        Me.lblHoursWorked.Size = New System.Drawing.Size(72, 15)
        Me.lblHoursWorked.TabIndex = 392
        Me.lblHoursWorked.Text = "Hours Wkd."
        Me.lblHoursWorked.Visible = False
        Me.nmHoursWorked.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance28.ForeColor = System.Drawing.Color.Black
        Appearance28.TextHAlignAsString = "Right"
        Me.nmHoursWorked.Appearance = Appearance28
        Me.nmHoursWorked.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmHoursWorked.CurrencyDisplay = False
        Me.nmHoursWorked.DisplayZero = True
        Me.nmHoursWorked.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmHoursWorked.ForeColor = System.Drawing.Color.Black
        Me.nmHoursWorked.Location = New System.Drawing.Point(688, 448)
        Me.nmHoursWorked.MaxValue = 100.0R
        Me.nmHoursWorked.MinValue = 0.0R
        Me.nmHoursWorked.Name = "nmHoursWorked"
        Me.nmHoursWorked.Size = New System.Drawing.Size(32, 22)
        Me.nmHoursWorked.TabIndex = 391
        Me.nmHoursWorked.Text = "0"
        Me.nmHoursWorked.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmHoursWorked.Value = 0L
        Me.nmHoursWorked.Visible = False
        Me.cmbEmployer.AllowAllIDSearches = True
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbEmployer.Appearance = Appearance29
        Me.cmbEmployer.AutoSelectNextControl = True
        Me.cmbEmployer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance30.BackColor = System.Drawing.SystemColors.Control
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbEmployer.ButtonAppearance = Appearance30
        Me.cmbEmployer.ContextMenuDisabled = False
        Me.cmbEmployer.DisplayInactive = False
        Me.cmbEmployer.DisplayMerged = False
        Me.cmbEmployer.ExcludeGiftCardFund = False
        Me.cmbEmployer.ExcludeMergedAccounts = False
        Me.cmbEmployer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmployer.FuzzySearch = False
        Me.cmbEmployer.Location = New System.Drawing.Point(136, 96)
        Me.cmbEmployer.Name = "cmbEmployer"
        Me.cmbEmployer.ShowBondSiteFunds = False
        Me.cmbEmployer.ShowBondsmen = False
        Me.cmbEmployer.ShowDebitFunds = False
        Me.cmbEmployer.ShowEmployers = True
        Me.cmbEmployer.ShowFullMenu = True
        Me.cmbEmployer.ShowResidents = False
        Me.cmbEmployer.ShowSiteFunds = False
        Me.cmbEmployer.Size = New System.Drawing.Size(368, 22)
        Me.cmbEmployer.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cmbEmployer.TabIndex = 4
        Me.cmbEmployer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbEmployer.Visible = False
        Me.nmFeePercent.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance31.ForeColor = System.Drawing.Color.Black
        Appearance31.TextHAlignAsString = "Right"
        Me.nmFeePercent.Appearance = Appearance31
        Me.nmFeePercent.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFeePercent.CurrencyDisplay = False
        Me.nmFeePercent.DisplayZero = False
        Me.nmFeePercent.Enabled = False
        Me.nmFeePercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmFeePercent.ForeColor = System.Drawing.Color.Black
        Me.nmFeePercent.Location = New System.Drawing.Point(672, 504)
        Me.nmFeePercent.MaxValue = 100.0R
        Me.nmFeePercent.MinValue = 0.0R
        Me.nmFeePercent.Name = "nmFeePercent"
        Me.nmFeePercent.Size = New System.Drawing.Size(48, 22)
        Me.nmFeePercent.TabIndex = 375
        Me.nmFeePercent.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmFeePercent.Value = 0L
        Me.UcAdd1.AllowDisbursements = True
        Me.UcAdd1.AllowManualMoneyInput = True
        Me.UcAdd1.Amount = 0L
        Me.UcAdd1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.UcAdd1.CashDrawer = Nothing
        Me.UcAdd1.CheckComment = ""
        Me.UcAdd1.CheckNumber = ""
        Me.UcAdd1.Comment = ""
        Me.UcAdd1.Entity = Nothing
        Me.UcAdd1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAdd1.GroupReceiptMode = True
        Me.UcAdd1.IgnoreDebt = False
        Me.UcAdd1.Location = New System.Drawing.Point(16, 352)
        Me.UcAdd1.MOComment = ""
        Me.UcAdd1.MONumber = ""
        Me.UcAdd1.Name = "UcAdd1"
        Me.UcAdd1.Number = ""
        Me.UcAdd1.ReceiveAndBill = False
        Me.UcAdd1.Reference = ""
        Me.UcAdd1.ReleaseMode = False
        Me.UcAdd1.SelectedFund = Nothing
        Me.UcAdd1.ShowDepositorEntry = False
        Me.UcAdd1.ShowGrossAmount = False
        Me.UcAdd1.ShowHoldFunds = False
        Me.UcAdd1.ShowRequireSignature = False
        Me.UcAdd1.ShowWindowReceiptOption = False
        Me.UcAdd1.Size = New System.Drawing.Size(720, 211)
        Me.UcAdd1.TabIndex = 5
        Me.UcAdd1.UseReference = False
        Me.UcAdd1.WindowReceipt = False
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.UcAccountFind1.Appearance = Appearance32
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance33
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = False
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.ExcludeGiftCardFund = False
        Me.UcAccountFind1.ExcludeMergedAccounts = False
        Me.UcAccountFind1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(136, 64)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowBondSiteFunds = False
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = False
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = True
        Me.UcAccountFind1.ShowResidents = True
        Me.UcAccountFind1.ShowSiteFunds = False
        Me.UcAccountFind1.Size = New System.Drawing.Size(368, 22)
        Me.UcAccountFind1.TabIndex = 3
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Residents.DBSaveReload = True
        Me.Controls.Add(Me.lblHoursWorked)
        Me.Controls.Add(Me.nmHoursWorked)
        Me.Controls.Add(Me.lblEmployer)
        Me.Controls.Add(Me.cmbEmployer)
        Me.Controls.Add(Me.chkPayDebt)
        Me.Controls.Add(Me.lnkDeductions)
        Me.Controls.Add(Me.chkFeePercentOverride)
        Me.Controls.Add(Me.lblFeeOverride)
        Me.Controls.Add(Me.nmFeePercent)
        Me.Controls.Add(Me.chkChargeWRFee)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.dtEnd)
        Me.Controls.Add(Me.UcAdd1)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.gridResidents)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.lblPickInmate)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "ucWorkReleasePayment"
        Me.Size = New System.Drawing.Size(800, 623)
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChargeWRFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFeePercentOverride, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmHoursWorked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEmployer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFeePercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridResidents As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPickInmate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind1 As appLockdown.ucAccountFind
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAdd1 As appLockdown.ucAdd
    Friend WithEvents Residents As libLockdown.FinancialEntityList
    Friend WithEvents dtEnd As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkChargeWRFee As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmFeePercent As ucIntegerEdit
    Friend WithEvents lblFeeOverride As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkFeePercentOverride As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lnkDeductions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPayDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbEmployer As ucAccountFind
    Friend WithEvents lblEmployer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHoursWorked As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmHoursWorked As ucIntegerEdit
End Class
