<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeductionRuleList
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeductionRuleList))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DeductionRuleList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DeductionRuleID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 1527501, 0, 0)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsRequired")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsOverridable")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsRuleDeleted")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FundID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacilityID")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IncomeType")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OverageHandlingType")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DeductionRuleType")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DefaultComment")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RuleAmount")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RuleMinimum")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IntervalLength")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IntervalType")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PriorityIndex")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAmount")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayComment")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 1527501)
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DeductionRuleList", -1)
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DeductionRuleID")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 1527501, 0, 0)
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsRequired")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsOverridable")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsRuleDeleted")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FundID")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacilityID")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IncomeType")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OverageHandlingType")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DeductionRuleType")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DefaultComment")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RuleAmount")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RuleMinimum")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IntervalLength")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IntervalType")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PriorityIndex")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAmount")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayComment")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridGroup2 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 1527501)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSwitchList = New Infragistics.Win.Misc.UltraButton()
        Me.gridInactiveRules = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.InactiveRules = New libLockdown.DeductionRuleList()
        Me.gridActiveRules = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ActiveRules = New libLockdown.DeductionRuleList()
        Me.CmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNewRule = New Infragistics.Win.Misc.UltraButton()
        Me.picLeft = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picRight = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.gridInactiveRules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridActiveRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(760, 324)
        Me.UltraLabel1.TabIndex = 211
        '
        'cmdSwitchList
        '
        Me.cmdSwitchList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSwitchList.Appearance = Appearance2
        Me.cmdSwitchList.AutoSize = True
        Me.cmdSwitchList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdSwitchList.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitchList.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSwitchList.Location = New System.Drawing.Point(357, 120)
        Me.cmdSwitchList.Name = "cmdSwitchList"
        Me.cmdSwitchList.Size = New System.Drawing.Size(36, 36)
        Me.cmdSwitchList.TabIndex = 229
        Me.cmdSwitchList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridInactiveRules
        '
        Me.gridInactiveRules.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridInactiveRules.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridInactiveRules.DataSource = Me.InactiveRules
        Appearance3.BackColor = System.Drawing.Color.White
        Me.gridInactiveRules.DisplayLayout.Appearance = Appearance3
        Me.gridInactiveRules.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.Header.VisiblePosition = 6
        UltraGridColumn2.Width = 301
        UltraGridColumn3.Header.VisiblePosition = 23
        UltraGridColumn3.Hidden = True
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 18
        UltraGridColumn6.Header.VisiblePosition = 15
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridColumn8.Header.VisiblePosition = 14
        UltraGridColumn9.Header.VisiblePosition = 24
        UltraGridColumn10.Header.VisiblePosition = 11
        UltraGridColumn11.Header.VisiblePosition = 17
        UltraGridColumn12.Header.VisiblePosition = 8
        UltraGridColumn13.Header.VisiblePosition = 16
        UltraGridColumn14.Header.VisiblePosition = 1
        UltraGridColumn14.Width = 333
        UltraGridColumn15.Header.VisiblePosition = 19
        UltraGridColumn16.Header.VisiblePosition = 12
        UltraGridColumn17.Header.VisiblePosition = 10
        UltraGridColumn18.Header.VisiblePosition = 4
        UltraGridColumn19.Header.VisiblePosition = 13
        UltraGridColumn20.Header.VisiblePosition = 25
        UltraGridColumn21.Header.VisiblePosition = 9
        UltraGridColumn22.Header.VisiblePosition = 20
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 21
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.VisiblePosition = 22
        UltraGridColumn24.Hidden = True
        UltraGridColumn25.Header.VisiblePosition = 7
        UltraGridColumn26.Header.VisiblePosition = 2
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Checks"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        UltraGridBand1.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        UltraGridBand1.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        UltraGridBand1.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        UltraGridBand1.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridInactiveRules.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridInactiveRules.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridInactiveRules.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridInactiveRules.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridInactiveRules.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridInactiveRules.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.gridInactiveRules.DisplayLayout.Override.CardAreaAppearance = Appearance4
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridInactiveRules.DisplayLayout.Override.CellAppearance = Appearance5
        Me.gridInactiveRules.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridInactiveRules.DisplayLayout.Override.CellPadding = 0
        Me.gridInactiveRules.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 10.0!
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance6.TextHAlignAsString = "Center"
        Me.gridInactiveRules.DisplayLayout.Override.HeaderAppearance = Appearance6
        Me.gridInactiveRules.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridInactiveRules.DisplayLayout.Override.RowAlternateAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.LightGray
        Appearance8.TextVAlignAsString = "Middle"
        Me.gridInactiveRules.DisplayLayout.Override.RowAppearance = Appearance8
        Me.gridInactiveRules.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridInactiveRules.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance9.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance9.BorderColor = System.Drawing.Color.Black
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.gridInactiveRules.DisplayLayout.Override.SelectedRowAppearance = Appearance9
        Me.gridInactiveRules.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridInactiveRules.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridInactiveRules.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridInactiveRules.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance10
        Me.gridInactiveRules.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridInactiveRules.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridInactiveRules.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridInactiveRules.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridInactiveRules.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridInactiveRules.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridInactiveRules.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridInactiveRules.Location = New System.Drawing.Point(8, 40)
        Me.gridInactiveRules.Name = "gridInactiveRules"
        Me.gridInactiveRules.Size = New System.Drawing.Size(320, 224)
        Me.gridInactiveRules.TabIndex = 339
        Me.gridInactiveRules.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'InactiveRules
        '
        Me.InactiveRules.DBSaveReload = True
        Me.InactiveRules.OverrideRuleHash = CType(resources.GetObject("InactiveRules.OverrideRuleHash"), System.Collections.Hashtable)
        '
        'gridActiveRules
        '
        Me.gridActiveRules.AllowDrop = True
        Me.gridActiveRules.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridActiveRules.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridActiveRules.DataSource = Me.ActiveRules
        Appearance11.BackColor = System.Drawing.Color.White
        Me.gridActiveRules.DisplayLayout.Appearance = Appearance11
        Me.gridActiveRules.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn27.Header.VisiblePosition = 6
        UltraGridColumn27.Width = 15
        UltraGridColumn28.Width = 301
        UltraGridColumn29.Header.VisiblePosition = 23
        UltraGridColumn29.Hidden = True
        UltraGridColumn30.Header.VisiblePosition = 3
        UltraGridColumn30.Width = 17
        UltraGridColumn31.Header.VisiblePosition = 18
        UltraGridColumn31.Width = 17
        UltraGridColumn32.Header.VisiblePosition = 15
        UltraGridColumn32.Width = 17
        UltraGridColumn33.Header.VisiblePosition = 5
        UltraGridColumn34.Header.VisiblePosition = 14
        UltraGridColumn34.Width = 11
        UltraGridColumn35.Header.VisiblePosition = 24
        UltraGridColumn36.Header.VisiblePosition = 11
        UltraGridColumn36.Width = 15
        UltraGridColumn37.Header.VisiblePosition = 17
        UltraGridColumn37.Width = 26
        UltraGridColumn38.Header.VisiblePosition = 8
        UltraGridColumn38.Width = 23
        UltraGridColumn39.Header.VisiblePosition = 16
        UltraGridColumn39.Width = 20
        UltraGridColumn40.Header.VisiblePosition = 1
        UltraGridColumn40.Width = 15
        UltraGridColumn41.Header.VisiblePosition = 20
        UltraGridColumn41.Width = 17
        UltraGridColumn42.Header.VisiblePosition = 12
        UltraGridColumn42.Width = 17
        UltraGridColumn43.Header.VisiblePosition = 10
        UltraGridColumn43.Width = 15
        UltraGridColumn44.Header.VisiblePosition = 4
        UltraGridColumn44.Width = 15
        UltraGridColumn45.Header.VisiblePosition = 13
        UltraGridColumn46.Header.VisiblePosition = 25
        UltraGridColumn47.Header.VisiblePosition = 9
        UltraGridColumn48.Header.VisiblePosition = 19
        UltraGridColumn48.Hidden = True
        UltraGridColumn49.Header.VisiblePosition = 21
        UltraGridColumn49.Hidden = True
        UltraGridColumn50.Header.VisiblePosition = 22
        UltraGridColumn50.Hidden = True
        UltraGridColumn51.Header.VisiblePosition = 7
        UltraGridColumn51.Width = 17
        UltraGridColumn52.Header.VisiblePosition = 2
        UltraGridColumn52.Width = 18
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52})
        UltraGridBand2.GroupHeadersVisible = False
        UltraGridGroup2.Header.Caption = "Checks"
        UltraGridGroup2.Key = "Receipt"
        UltraGridBand2.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup2})
        UltraGridBand2.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        UltraGridBand2.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        UltraGridBand2.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        UltraGridBand2.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridActiveRules.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.gridActiveRules.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridActiveRules.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridActiveRules.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridActiveRules.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridActiveRules.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.gridActiveRules.DisplayLayout.Override.CardAreaAppearance = Appearance12
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridActiveRules.DisplayLayout.Override.CellAppearance = Appearance13
        Me.gridActiveRules.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridActiveRules.DisplayLayout.Override.CellPadding = 0
        Me.gridActiveRules.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.White
        Appearance14.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance14.TextHAlignAsString = "Center"
        Me.gridActiveRules.DisplayLayout.Override.HeaderAppearance = Appearance14
        Me.gridActiveRules.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridActiveRules.DisplayLayout.Override.RowAlternateAppearance = Appearance15
        Appearance16.BorderColor = System.Drawing.Color.LightGray
        Appearance16.TextVAlignAsString = "Middle"
        Me.gridActiveRules.DisplayLayout.Override.RowAppearance = Appearance16
        Me.gridActiveRules.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridActiveRules.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance17.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance17.BorderColor = System.Drawing.Color.Black
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.gridActiveRules.DisplayLayout.Override.SelectedRowAppearance = Appearance17
        Me.gridActiveRules.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridActiveRules.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridActiveRules.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridActiveRules.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook2.Appearance = Appearance18
        Me.gridActiveRules.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.gridActiveRules.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridActiveRules.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridActiveRules.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridActiveRules.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridActiveRules.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridActiveRules.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridActiveRules.Location = New System.Drawing.Point(416, 40)
        Me.gridActiveRules.Name = "gridActiveRules"
        Me.gridActiveRules.Size = New System.Drawing.Size(320, 224)
        Me.gridActiveRules.TabIndex = 340
        Me.gridActiveRules.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ActiveRules
        '
        Me.ActiveRules.DBSaveReload = True
        Me.ActiveRules.OverrideRuleHash = CType(resources.GetObject("ActiveRules.OverrideRuleHash"), System.Collections.Hashtable)
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance19.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance19.Image = My.Resources.delete24
        Appearance19.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdCancel.Appearance = Appearance19
        Me.CmdCancel.AutoSize = True
        Me.CmdCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CmdCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdCancel.Location = New System.Drawing.Point(656, 280)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(87, 36)
        Me.CmdCancel.TabIndex = 342
        Me.CmdCancel.Text = "Close"
        Me.CmdCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance20.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance20.Image = My.Resources.check24
        Appearance20.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance20
        Me.cmdSave.AutoSize = True
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(552, 280)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 36)
        Me.cmdSave.TabIndex = 341
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdNewRule
        '
        Me.cmdNewRule.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance21.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance21.Image = My.Resources.add24
        Appearance21.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdNewRule.Appearance = Appearance21
        Me.cmdNewRule.AutoSize = True
        Me.cmdNewRule.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdNewRule.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewRule.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNewRule.Location = New System.Drawing.Point(8, 272)
        Me.cmdNewRule.Name = "cmdNewRule"
        Me.cmdNewRule.Size = New System.Drawing.Size(76, 36)
        Me.cmdNewRule.TabIndex = 343
        Me.cmdNewRule.Text = "New"
        Me.cmdNewRule.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picLeft
        '
        Appearance22.AlphaLevel = CType(125, Short)
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picLeft.Appearance = Appearance22
        Me.picLeft.BackColor = System.Drawing.Color.Transparent
        Me.picLeft.BorderShadowColor = System.Drawing.Color.Empty
        Me.picLeft.BorderShadowDepth = CType(0, Byte)
        Me.picLeft.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picLeft.DrawBorderShadow = True
        Me.picLeft.Image = CType(resources.GetObject("picLeft.Image"), Object)
        Me.picLeft.ImageTransparentColor = System.Drawing.Color.White
        Me.picLeft.Location = New System.Drawing.Point(328, 304)
        Me.picLeft.Name = "picLeft"
        Me.picLeft.Size = New System.Drawing.Size(16, 16)
        Me.picLeft.TabIndex = 345
        Me.picLeft.Visible = False
        '
        'picRight
        '
        Appearance23.AlphaLevel = CType(125, Short)
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picRight.Appearance = Appearance23
        Me.picRight.BackColor = System.Drawing.Color.Transparent
        Me.picRight.BorderShadowColor = System.Drawing.Color.Empty
        Me.picRight.BorderShadowDepth = CType(0, Byte)
        Me.picRight.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picRight.DrawBorderShadow = True
        Me.picRight.Image = CType(resources.GetObject("picRight.Image"), Object)
        Me.picRight.ImageTransparentColor = System.Drawing.Color.White
        Me.picRight.Location = New System.Drawing.Point(352, 304)
        Me.picRight.Name = "picRight"
        Me.picRight.Size = New System.Drawing.Size(16, 16)
        Me.picRight.TabIndex = 346
        Me.picRight.Visible = False
        '
        'UltraLabel2
        '
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.DimGray
        Appearance24.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance24
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(80, 22)
        Me.UltraLabel2.TabIndex = 347
        Me.UltraLabel2.Text = "Inactive:"
        '
        'UltraLabel3
        '
        Appearance25.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.ForeColor = System.Drawing.Color.DimGray
        Appearance25.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance25
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(416, 8)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(80, 22)
        Me.UltraLabel3.TabIndex = 348
        Me.UltraLabel3.Text = "Active:"
        '
        'frmDeductionRuleList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(760, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.picRight)
        Me.Controls.Add(Me.picLeft)
        Me.Controls.Add(Me.cmdNewRule)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.gridActiveRules)
        Me.Controls.Add(Me.gridInactiveRules)
        Me.Controls.Add(Me.cmdSwitchList)
        Me.Controls.Add(Me.UltraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximumSize = New System.Drawing.Size(776, 363)
        Me.MinimumSize = New System.Drawing.Size(776, 363)
        Me.Name = "frmDeductionRuleList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rule List"
        CType(Me.gridInactiveRules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridActiveRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridInactiveRules As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridActiveRules As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdSwitchList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents InactiveRules As libLockdown.DeductionRuleList
    Friend WithEvents ActiveRules As libLockdown.DeductionRuleList
    Friend WithEvents CmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdNewRule As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picLeft As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picRight As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
End Class
