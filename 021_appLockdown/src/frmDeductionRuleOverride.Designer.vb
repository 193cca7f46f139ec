<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeductionRuleOverride
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSelect As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents gridDeductionRules As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblInstructions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdRemoveRule As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdAddRule As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DeductionRuleList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RuleAmount")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PriorityIndex")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DeductionRuleID")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DeductionRuleType")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IntervalType")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IncomeType")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IntervalLength")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FundID")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsOverridable")
        Dim UltraGridColumn167 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn168 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn169 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DefaultComment")
        Dim UltraGridColumn170 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OverageHandlingType")
        Dim UltraGridColumn171 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsRequired")
        Dim UltraGridColumn172 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RuleMinimum")
        Dim UltraGridColumn173 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAmount", 0, Nothing, 579080516, 1, 0)
        Dim UltraGridColumn174 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName", 1, Nothing, 579080516, 0, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 579080516)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim scrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeductionRuleOverride))
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridDeductionRules = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSelect = New Infragistics.Win.Misc.UltraButton()
        Me.lblInstructions = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdRemoveRule = New Infragistics.Win.Misc.UltraButton()
        Me.cmdAddRule = New Infragistics.Win.Misc.UltraButton()
        CType(Me.gridDeductionRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop25
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(688, 324)
        Me.UltraLabel1.TabIndex = 211
        '
        'gridDeductionRules
        '
        Me.gridDeductionRules.AllowDrop = True
        Me.gridDeductionRules.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDeductionRules.Cursor = System.Windows.Forms.Cursors.Default
        Appearance2.BackColor = System.Drawing.Color.White
        Me.gridDeductionRules.DisplayLayout.Appearance = Appearance2
        Me.gridDeductionRules.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 15
        UltraGridColumn39.Header.VisiblePosition = 1
        UltraGridColumn39.Width = 18
        UltraGridColumn40.Header.VisiblePosition = 2
        UltraGridColumn40.Width = 17
        UltraGridColumn41.Header.VisiblePosition = 3
        UltraGridColumn41.Width = 15
        UltraGridColumn42.Header.VisiblePosition = 4
        UltraGridColumn42.Width = 15
        UltraGridColumn43.Header.VisiblePosition = 18
        UltraGridColumn43.Hidden = True
        UltraGridColumn44.Header.VisiblePosition = 6
        UltraGridColumn44.Width = 23
        UltraGridColumn45.Header.VisiblePosition = 16
        UltraGridColumn45.Hidden = True
        UltraGridColumn46.Header.VisiblePosition = 7
        UltraGridColumn46.Width = 15
        UltraGridColumn47.Header.VisiblePosition = 8
        UltraGridColumn47.Width = 15
        UltraGridColumn48.Header.VisiblePosition = 5
        UltraGridColumn48.Width = 17
        UltraGridColumn49.Header.VisiblePosition = 10
        UltraGridColumn49.Width = 480
        UltraGridColumn50.Header.VisiblePosition = 9
        UltraGridColumn50.Width = 17
        UltraGridColumn51.Header.VisiblePosition = 11
        UltraGridColumn51.Width = 11
        UltraGridColumn52.Header.VisiblePosition = 12
        UltraGridColumn52.Width = 17
        UltraGridColumn167.Header.VisiblePosition = 20
        UltraGridColumn167.Hidden = True
        UltraGridColumn168.Header.VisiblePosition = 19
        UltraGridColumn168.Hidden = True
        UltraGridColumn169.Header.VisiblePosition = 13
        UltraGridColumn169.Width = 20
        UltraGridColumn170.Header.VisiblePosition = 14
        UltraGridColumn170.Width = 26
        UltraGridColumn171.Header.VisiblePosition = 15
        UltraGridColumn171.Width = 17
        UltraGridColumn172.Header.VisiblePosition = 17
        UltraGridColumn172.Width = 17
        UltraGridColumn173.Header.Caption = "Amount"
        UltraGridColumn173.MaxWidth = 200
        UltraGridColumn173.Width = 169
        UltraGridColumn174.Header.Caption = "Name"
        UltraGridColumn174.Width = 466
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn167, UltraGridColumn168, UltraGridColumn169, UltraGridColumn170, UltraGridColumn171, UltraGridColumn172, UltraGridColumn173, UltraGridColumn174})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Checks"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        UltraGridBand1.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridDeductionRules.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridDeductionRules.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridDeductionRules.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridDeductionRules.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.gridDeductionRules.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.gridDeductionRules.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.gridDeductionRules.DisplayLayout.Override.CardAreaAppearance = Appearance3
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridDeductionRules.DisplayLayout.Override.CellAppearance = Appearance4
        Me.gridDeductionRules.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridDeductionRules.DisplayLayout.Override.CellPadding = 0
        Me.gridDeductionRules.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 10.0!
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance5.TextHAlignAsString = "Center"
        Me.gridDeductionRules.DisplayLayout.Override.HeaderAppearance = Appearance5
        Me.gridDeductionRules.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridDeductionRules.DisplayLayout.Override.RowAlternateAppearance = Appearance6
        Appearance7.BorderColor = System.Drawing.Color.LightGray
        Appearance7.TextVAlignAsString = "Middle"
        Me.gridDeductionRules.DisplayLayout.Override.RowAppearance = Appearance7
        Me.gridDeductionRules.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Me.gridDeductionRules.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance8.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance8.BorderColor = System.Drawing.Color.Black
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.gridDeductionRules.DisplayLayout.Override.SelectedRowAppearance = Appearance8
        Me.gridDeductionRules.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridDeductionRules.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridDeductionRules.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridDeductionRules.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        scrollBarLook1.Appearance = Appearance9
        Me.gridDeductionRules.DisplayLayout.ScrollBarLook = scrollBarLook1
        Me.gridDeductionRules.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Horizontal
        Me.gridDeductionRules.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridDeductionRules.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridDeductionRules.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridDeductionRules.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridDeductionRules.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridDeductionRules.Location = New System.Drawing.Point(16, 40)
        Me.gridDeductionRules.Name = "gridDeductionRules"
        Me.gridDeductionRules.Size = New System.Drawing.Size(654, 224)
        Me.gridDeductionRules.TabIndex = 341
        Me.gridDeductionRules.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdCancel
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance10.Image = My.Resources.Resources.delete24
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdCancel.Appearance = Appearance10
        Me.CmdCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdCancel.Location = New System.Drawing.Point(592, 280)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(96, 40)
        Me.CmdCancel.TabIndex = 344
        Me.CmdCancel.Text = "Close"
        Me.CmdCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSelect
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance11.Image = My.Resources.Resources.check24
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSelect.Appearance = Appearance11
        Me.cmdSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdSelect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelect.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSelect.Location = New System.Drawing.Point(480, 280)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(96, 40)
        Me.cmdSelect.TabIndex = 343
        Me.cmdSelect.Text = "Select"
        Me.cmdSelect.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblInstructions
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop25
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Appearance12.TextVAlignAsString = "Middle"
        Me.lblInstructions.Appearance = Appearance12
        Me.lblInstructions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInstructions.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.Location = New System.Drawing.Point(16, 16)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(664, 22)
        Me.lblInstructions.TabIndex = 349
        Me.lblInstructions.Text = "Select your rule to override:"
        '
        'cmdRemoveRule
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance13.Image = My.Resources.Resources.forbidden24
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdRemoveRule.Appearance = Appearance13
        Me.cmdRemoveRule.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdRemoveRule.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveRule.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdRemoveRule.Location = New System.Drawing.Point(16, 272)
        Me.cmdRemoveRule.Name = "cmdRemoveRule"
        Me.cmdRemoveRule.Size = New System.Drawing.Size(112, 40)
        Me.cmdRemoveRule.TabIndex = 350
        Me.cmdRemoveRule.Text = "Remove"
        Me.cmdRemoveRule.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdRemoveRule.Visible = False
        '
        'cmdAddRule
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance14.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance14.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance14.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdAddRule.Appearance = Appearance14
        Me.cmdAddRule.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdAddRule.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddRule.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAddRule.Location = New System.Drawing.Point(16, 272)
        Me.cmdAddRule.Name = "cmdAddRule"
        Me.cmdAddRule.Size = New System.Drawing.Size(112, 40)
        Me.cmdAddRule.TabIndex = 351
        Me.cmdAddRule.Text = "Add"
        Me.cmdAddRule.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdAddRule.Visible = False
        '
        'frmDeductionRuleOverride
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(688, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdRemoveRule)
        Me.Controls.Add(Me.cmdAddRule)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.gridDeductionRules)
        Me.Controls.Add(Me.UltraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximumSize = New System.Drawing.Size(704, 363)
        Me.MinimumSize = New System.Drawing.Size(704, 363)
        Me.Name = "frmDeductionRuleOverride"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Override Rule"
        CType(Me.gridDeductionRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
