Partial Class ucRestriction
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucRestriction))
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("RestrictionRuleList", -1)
        Dim UltraGridColumn158 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Restriction")
        Dim UltraGridColumn159 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RestrictionRuleID")
        Dim UltraGridColumn160 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RestrictionID")
        Dim UltraGridColumn112 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsInclusive", -1, Nothing, 28235735, 0, 0)
        Dim UltraGridColumn113 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location1", -1, Nothing, 28235735, 1, 0)
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn114 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location2", -1, Nothing, 28235735, 2, 0)
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn115 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location3", -1, Nothing, 28235735, 3, 0)
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn116 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location4", -1, Nothing, 28235735, 4, 0)
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn117 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Gender", -1, Nothing, 28235735, 5, 0)
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn118 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AgeMin", -1, Nothing, 28235735, 6, 0)
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn119 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AgeMax", -1, Nothing, 28235735, 7, 0)
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn120 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BalanceMin", -1, Nothing, 28235735, 8, 0)
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn121 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BalanceMax", -1, Nothing, 28235735, 9, 0)
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn122 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BalancePeriodDays", -1, Nothing, 28235735, 10, 0)
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn123 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BalancePeriodDaysMax", -1, Nothing, 28235735, 11, 0)
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Weekday")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeLevelMin", -1, Nothing, 28235735, 12, 0)
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn124 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeLevelMax", -1, Nothing, 28235735, 13, 0)
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn125 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IndigentStatus", -1, Nothing, 28235735, 14, 0)
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn126 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentIsActive", -1, Nothing, 28235735, 24, 0)
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn127 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NotOrdered", -1, Nothing, 28235735, 26, 0)
        Dim UltraGridColumn128 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NODays", -1, Nothing, 28235735, 27, 0)
        Dim UltraGridColumn129 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IndigentEmail")
        Dim UltraGridColumn130 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IEDays", -1, Nothing, 28235735, 25, 0)
        Dim UltraGridColumn131 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PropertyGroupID", -1, Nothing, 28235735, 15, 0)
        Dim UltraGridColumn132 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DebtMin", -1, Nothing, 28235735, 16, 0)
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn133 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DebtMax", -1, Nothing, 28235735, 17, 0)
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn134 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillingFundID", -1, Nothing, 28235735, 18, 0)
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn135 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillingPeriod", -1, Nothing, 28235735, 19, 0)
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn136 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinBillAmount", -1, Nothing, 28235735, 20, 0)
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn137 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaxBillAmount", -1, Nothing, 28235735, 21, 0)
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn138 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaxBillCollectAmount", -1, Nothing, 28235735, 23, 0)
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn139 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinBillCollectAmount", -1, Nothing, 28235735, 22, 0)
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn173 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillingFundLedgerReference")
        Dim UltraGridColumn161 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn162 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn164 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn163 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn165 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridGroup3 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("RestrictionRule", 28235735)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook3 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PropertyGroupList", -1)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupName", -1, Nothing, 92588922, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PropertyGroupID")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PreBuiltLocations")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReplacementDays")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsGivenResidentOnRelease")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsZeroValueUponAssign")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowDuplicates")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyMax", 0, Nothing, 92588922, 1, 0)
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyPeriod", 1, Nothing, 92588922, 2, 0)
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Period", 2, Nothing, 92588922, 3, 0)
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("PropertyGroup", 92588922)
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 28235735, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyMax", 0, Nothing, 28235735, 1, 0)
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyPeriod", 1, Nothing, 28235735, 2, 0)
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Period", 2, Nothing, 28235735, 3, 0)
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup2 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("PropertyGroup", 28235735)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Name")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Type")
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.txtRuleFieldHelp.Location = New System.Drawing.Point(119, 460)
        Me.txtRuleFieldHelp.Multiline = True
        Me.txtRuleFieldHelp.Name = "txtRuleFieldHelp"
        Me.txtRuleFieldHelp.Nullable = False
        Me.txtRuleFieldHelp.ReadOnly = True
        Me.txtRuleFieldHelp.Size = New System.Drawing.Size(368, 48)
        Me.txtRuleFieldHelp.TabIndex = 250
        Me.txtRuleFieldHelp.TabStop = False
        Me.txtRuleFieldHelp.Text = "FIELD COMMENTS."
        Me.txtRuleFieldHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtRuleFieldHelp.Visible = False
        '
        'cmdDeleteRule
        '
        Me.cmdDeleteRule.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance84.BackColor = System.Drawing.Color.White
        Appearance84.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance84.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance84.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance84.Image = CType(resources.GetObject("Appearance84.Image"), Object)
        Appearance84.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdDeleteRule.Appearance = Appearance84
        Me.cmdDeleteRule.ButtonStyle = CType(8, Infragistics.Win.UIElementButtonStyle)
        Me.cmdDeleteRule.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteRule.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDeleteRule.Location = New System.Drawing.Point(499, 448)
        Me.cmdDeleteRule.Name = "cmdDeleteRule"
        Me.cmdDeleteRule.Size = New System.Drawing.Size(96, 40)
        Me.cmdDeleteRule.TabIndex = 239
        Me.cmdDeleteRule.Text = "Delete"
        Me.cmdDeleteRule.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridRules
        '
        Me.gridRules.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridRules.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridRules.DataSource = Me.RestrictionRules
        Appearance85.BackColor = System.Drawing.Color.White
        Me.gridRules.DisplayLayout.Appearance = Appearance85
        UltraGridBand3.ColHeaderLines = 2
        UltraGridColumn158.Header.VisiblePosition = 35
        UltraGridColumn159.Header.VisiblePosition = 34
        UltraGridColumn159.Hidden = True
        UltraGridColumn160.Header.VisiblePosition = 30
        UltraGridColumn160.Hidden = True
        UltraGridColumn112.Header.Caption = ""
        UltraGridColumn112.MaxWidth = 20
        UltraGridColumn112.MinWidth = 20
        UltraGridColumn112.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn112.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn112.Width = 20
        Appearance96.TextHAlignAsString = "Center"
        UltraGridColumn113.CellAppearance = Appearance96
        UltraGridColumn113.Header.Caption = "Loc1"
        UltraGridColumn113.MinWidth = 50
        UltraGridColumn113.ProportionalResize = True
        UltraGridColumn113.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(64, 0)
        UltraGridColumn113.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn113.Width = 50
        Appearance97.TextHAlignAsString = "Center"
        UltraGridColumn114.CellAppearance = Appearance97
        UltraGridColumn114.Header.Caption = "Loc2"
        UltraGridColumn114.MinWidth = 50
        UltraGridColumn114.ProportionalResize = True
        UltraGridColumn114.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn114.Width = 50
        Appearance98.TextHAlignAsString = "Center"
        UltraGridColumn115.CellAppearance = Appearance98
        UltraGridColumn115.Header.Caption = "Loc3"
        UltraGridColumn115.MinWidth = 50
        UltraGridColumn115.ProportionalResize = True
        UltraGridColumn115.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn115.Width = 50
        Appearance99.TextHAlignAsString = "Center"
        UltraGridColumn116.CellAppearance = Appearance99
        UltraGridColumn116.Header.Caption = "Loc4"
        UltraGridColumn116.MinWidth = 50
        UltraGridColumn116.ProportionalResize = True
        UltraGridColumn116.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn116.Width = 50
        Appearance100.TextHAlignAsString = "Center"
        UltraGridColumn117.CellAppearance = Appearance100
        UltraGridColumn117.Header.Caption = "M/F"
        UltraGridColumn117.MaxWidth = 40
        UltraGridColumn117.MinWidth = 40
        UltraGridColumn117.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn117.Width = 40
        Appearance101.TextHAlignAsString = "Center"
        UltraGridColumn118.CellAppearance = Appearance101
        UltraGridColumn118.Header.Caption = "Age" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Min"
        UltraGridColumn118.MaxWidth = 35
        UltraGridColumn118.MinWidth = 35
        UltraGridColumn118.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn118.Width = 35
        Appearance102.TextHAlignAsString = "Center"
        UltraGridColumn119.CellAppearance = Appearance102
        UltraGridColumn119.Header.Caption = "Age" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max"
        UltraGridColumn119.MaxWidth = 35
        UltraGridColumn119.MinWidth = 35
        UltraGridColumn119.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn119.Width = 35
        Appearance103.TextHAlignAsString = "Center"
        UltraGridColumn120.CellAppearance = Appearance103
        UltraGridColumn120.Header.Caption = "$" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Min"
        UltraGridColumn120.MaxWidth = 35
        UltraGridColumn120.MinWidth = 35
        UltraGridColumn120.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn120.Width = 35
        Appearance104.TextHAlignAsString = "Center"
        UltraGridColumn121.CellAppearance = Appearance104
        UltraGridColumn121.Header.Caption = "$" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max"
        UltraGridColumn121.MaxWidth = 35
        UltraGridColumn121.MinWidth = 35
        UltraGridColumn121.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn121.Width = 35
        Appearance105.TextHAlignAsString = "Center"
        UltraGridColumn122.CellAppearance = Appearance105
        UltraGridColumn122.Header.Caption = "$" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn122.MaxWidth = 50
        UltraGridColumn122.MinWidth = 50
        UltraGridColumn122.Width = 50
        Appearance86.TextHAlignAsString = "Center"
        UltraGridColumn123.CellAppearance = Appearance86
        UltraGridColumn123.Header.Caption = "$ Period" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Disqualifier"
        UltraGridColumn123.MaxWidth = 82
        UltraGridColumn123.MinWidth = 82
        UltraGridColumn123.Width = 82
        UltraGridColumn101.Header.VisiblePosition = 32
        UltraGridColumn101.Hidden = True
        Appearance107.TextHAlignAsString = "Center"
        UltraGridColumn102.CellAppearance = Appearance107
        UltraGridColumn102.Header.Caption = "Lvl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Min"
        UltraGridColumn102.MaxWidth = 35
        UltraGridColumn102.MinWidth = 35
        UltraGridColumn102.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn102.Width = 35
        Appearance108.TextHAlignAsString = "Center"
        UltraGridColumn124.CellAppearance = Appearance108
        UltraGridColumn124.Header.Caption = "Lvl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max"
        UltraGridColumn124.MaxWidth = 35
        UltraGridColumn124.MinWidth = 35
        UltraGridColumn124.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn124.Width = 35
        Appearance109.TextHAlignAsString = "Center"
        UltraGridColumn125.CellAppearance = Appearance109
        UltraGridColumn125.Header.Caption = "Ind"
        UltraGridColumn125.MaxWidth = 35
        UltraGridColumn125.MinWidth = 35
        UltraGridColumn125.Width = 35
        Appearance110.TextHAlignAsString = "Center"
        UltraGridColumn126.CellAppearance = Appearance110
        UltraGridColumn126.Header.Caption = "Open"
        UltraGridColumn126.MaxWidth = 47
        UltraGridColumn126.MinWidth = 47
        UltraGridColumn126.Width = 47
        UltraGridColumn127.Header.Caption = "Unordered" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Items"
        UltraGridColumn127.Width = 80
        UltraGridColumn128.Header.Caption = "Unordered" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Items Period"
        UltraGridColumn129.Header.Caption = "Ind Choice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Made"
        UltraGridColumn129.Header.VisiblePosition = 38
        UltraGridColumn129.MaxWidth = 80
        UltraGridColumn129.Width = 80
        UltraGridColumn130.Header.Caption = "Ind Emails" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn131.Header.Caption = "Property"
        UltraGridColumn131.MaxWidth = 65
        UltraGridColumn131.MinWidth = 65
        UltraGridColumn131.Width = 65
        Appearance106.TextHAlignAsString = "Center"
        UltraGridColumn132.CellAppearance = Appearance106
        UltraGridColumn132.Header.Caption = "Debt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Min"
        UltraGridColumn132.MaxWidth = 42
        UltraGridColumn132.MinWidth = 42
        UltraGridColumn132.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn132.Width = 42
        Appearance111.TextHAlignAsString = "Center"
        UltraGridColumn133.CellAppearance = Appearance111
        UltraGridColumn133.Header.Caption = "Debt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max"
        UltraGridColumn133.MaxWidth = 42
        UltraGridColumn133.MinWidth = 42
        UltraGridColumn133.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 39)
        UltraGridColumn133.Width = 42
        Appearance90.BackColor = System.Drawing.Color.Beige
        UltraGridColumn134.CellAppearance = Appearance90
        UltraGridColumn134.Header.Caption = "Billing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fund"
        UltraGridColumn134.MaxWidth = 150
        UltraGridColumn134.MinWidth = 130
        UltraGridColumn134.Width = 130
        Appearance87.BackColor = System.Drawing.Color.Beige
        UltraGridColumn135.CellAppearance = Appearance87
        UltraGridColumn135.Header.Caption = "Billing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn135.MaxWidth = 60
        UltraGridColumn135.MinWidth = 60
        UltraGridColumn135.Width = 60
        Appearance88.BackColor = System.Drawing.Color.Beige
        UltraGridColumn136.CellAppearance = Appearance88
        UltraGridColumn136.Header.Caption = "Bill" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Min"
        UltraGridColumn136.MaxWidth = 60
        UltraGridColumn136.MinWidth = 60
        UltraGridColumn136.Width = 60
        Appearance89.BackColor = System.Drawing.Color.Beige
        UltraGridColumn137.CellAppearance = Appearance89
        UltraGridColumn137.Header.Caption = "Bill" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max"
        UltraGridColumn137.MaxWidth = 60
        UltraGridColumn137.MinWidth = 60
        UltraGridColumn137.Width = 60
        Appearance91.BackColor = System.Drawing.Color.Beige
        UltraGridColumn138.CellAppearance = Appearance91
        UltraGridColumn138.Header.Caption = "Max" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Collect"
        UltraGridColumn138.MaxWidth = 60
        UltraGridColumn138.MinWidth = 60
        UltraGridColumn138.Width = 60
        Appearance92.BackColor = System.Drawing.Color.Beige
        UltraGridColumn139.CellAppearance = Appearance92
        UltraGridColumn139.Header.Caption = "Min" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Collect"
        UltraGridColumn139.MaxWidth = 60
        UltraGridColumn139.MinWidth = 60
        UltraGridColumn139.Width = 60
        UltraGridColumn173.Header.VisiblePosition = 31
        UltraGridColumn161.Header.VisiblePosition = 33
        UltraGridColumn161.Hidden = True
        UltraGridColumn162.Header.VisiblePosition = 29
        UltraGridColumn162.Hidden = True
        UltraGridColumn164.Header.VisiblePosition = 37
        UltraGridColumn164.Hidden = True
        UltraGridColumn163.Header.VisiblePosition = 36
        UltraGridColumn163.Hidden = True
        UltraGridColumn165.Header.VisiblePosition = 28
        UltraGridColumn165.Width = 105
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn158, UltraGridColumn159, UltraGridColumn160, UltraGridColumn112, UltraGridColumn113, UltraGridColumn114, UltraGridColumn115, UltraGridColumn116, UltraGridColumn117, UltraGridColumn118, UltraGridColumn119, UltraGridColumn120, UltraGridColumn121, UltraGridColumn122, UltraGridColumn123, UltraGridColumn101, UltraGridColumn102, UltraGridColumn124, UltraGridColumn125, UltraGridColumn126, UltraGridColumn127, UltraGridColumn128, UltraGridColumn129, UltraGridColumn130, UltraGridColumn131, UltraGridColumn132, UltraGridColumn133, UltraGridColumn134, UltraGridColumn135, UltraGridColumn136, UltraGridColumn137, UltraGridColumn138, UltraGridColumn139, UltraGridColumn173, UltraGridColumn161, UltraGridColumn162, UltraGridColumn164, UltraGridColumn163, UltraGridColumn165})
        UltraGridBand3.GroupHeadersVisible = False
        UltraGridGroup3.Key = "RestrictionRule"
        UltraGridBand3.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup3})
        Me.gridRules.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.gridRules.DisplayLayout.Override.CardAreaAppearance = Appearance14
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridRules.DisplayLayout.Override.CellAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 10.0!
        Appearance16.ForeColor = System.Drawing.Color.White
        Appearance16.ImageBackgroundStyle = CType(3, Infragistics.Win.ImageBackgroundStyle)
        Appearance16.TextHAlignAsString = "Center"
        Me.gridRules.DisplayLayout.Override.HeaderAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.gridRules.DisplayLayout.Override.RowAlternateAppearance = Appearance17
        Appearance18.BorderColor = System.Drawing.Color.LightGray
        Appearance18.TextVAlignAsString = "Middle"
        Me.gridRules.DisplayLayout.Override.RowAppearance = Appearance18
        Me.gridRules.DisplayLayout.Override.RowSelectorWidth = 10
        Appearance19.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance19.BorderColor = System.Drawing.Color.Black
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.gridRules.DisplayLayout.Override.SelectedRowAppearance = Appearance19
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook3.Appearance = Appearance3
        Me.gridRules.DisplayLayout.ScrollBarLook = ScrollBarLook3
        Me.gridRules.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridRules.Location = New System.Drawing.Point(8, 8)
        Me.gridRules.Name = "gridRules"
        Me.gridRules.Size = New System.Drawing.Size(584, 431)
        Me.gridRules.TabIndex = 238
        Me.gridRules.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.RestrictionRules.DBSaveReload = True
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.gridPropertyGroups)
        Me.UltraTabPageControl10.Controls.Add(Me.gridPropertyTotals)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(606, 511)
        '
        'gridPropertyGroups
        '
        Me.gridPropertyGroups.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPropertyGroups.Cursor = System.Windows.Forms.Cursors.Default
        Appearance4.BackColor = System.Drawing.Color.White
        Me.gridPropertyGroups.DisplayLayout.Appearance = Appearance4
        Me.gridPropertyGroups.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.Header.Caption = "Name"
        UltraGridColumn1.Width = 375
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn6.Header.VisiblePosition = 4
        UltraGridColumn2.Header.VisiblePosition = 5
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn13.Header.VisiblePosition = 13
        Appearance93.TextHAlignAsString = "Center"
        UltraGridColumn14.CellAppearance = Appearance93
        UltraGridColumn14.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max"
        UltraGridColumn14.MaxLength = 5
        UltraGridColumn14.MaxWidth = 65
        UltraGridColumn14.MinWidth = 65
        Appearance94.TextHAlignAsString = "Center"
        UltraGridColumn15.CellAppearance = Appearance94
        UltraGridColumn15.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn15.MaxLength = 5
        UltraGridColumn15.MaxWidth = 65
        UltraGridColumn15.MinWidth = 65
        UltraGridColumn15.Width = 65
        Appearance95.TextHAlignAsString = "Center"
        UltraGridColumn16.CellAppearance = Appearance95
        UltraGridColumn16.Header.Caption = "Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Span"
        UltraGridColumn16.MaxLength = 5
        UltraGridColumn16.MaxWidth = 60
        UltraGridColumn16.MinWidth = 60
        UltraGridColumn16.Width = 60
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn3, UltraGridColumn1, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn2, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Key = "PropertyGroup"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridPropertyGroups.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridPropertyGroups.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridPropertyGroups.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridPropertyGroups.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridPropertyGroups.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridPropertyGroups.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPropertyGroups.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.gridPropertyGroups.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridPropertyGroups.DisplayLayout.Override.CellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 10.0!
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.TextHAlignAsString = "Center"
        Me.gridPropertyGroups.DisplayLayout.Override.HeaderAppearance = Appearance6
        Me.gridPropertyGroups.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridPropertyGroups.DisplayLayout.Override.RowAlternateAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.LightGray
        Appearance8.TextVAlignAsString = "Middle"
        Me.gridPropertyGroups.DisplayLayout.Override.RowAppearance = Appearance8
        Me.gridPropertyGroups.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPropertyGroups.DisplayLayout.Override.RowSizing = CType(5, Infragistics.Win.UltraWinGrid.RowSizing)
        Appearance10.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance10.BorderColor = System.Drawing.Color.Black
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.gridPropertyGroups.DisplayLayout.Override.SelectedRowAppearance = Appearance10
        Me.gridPropertyGroups.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridPropertyGroups.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPropertyGroups.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance112.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance112
        Me.gridPropertyGroups.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridPropertyGroups.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.gridPropertyGroups.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridPropertyGroups.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPropertyGroups.Location = New System.Drawing.Point(11, 19)
        Me.gridPropertyGroups.Name = "gridPropertyGroups"
        Me.gridPropertyGroups.Size = New System.Drawing.Size(584, 366)
        Me.gridPropertyGroups.TabIndex = 237
        Me.gridPropertyGroups.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridPropertyTotals
        '
        Me.gridPropertyTotals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPropertyTotals.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridPropertyTotals.DataSource = Me.udsPropertyTotals
        Appearance113.BackColor = System.Drawing.Color.White
        Me.gridPropertyTotals.DisplayLayout.Appearance = Appearance113
        Me.gridPropertyTotals.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.ColHeaderLines = 2
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn17.Width = 375
        UltraGridColumn18.Header.VisiblePosition = 1
        UltraGridColumn18.Width = 89
        Appearance114.TextHAlignAsString = "Center"
        UltraGridColumn19.CellAppearance = Appearance114
        UltraGridColumn19.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max"
        UltraGridColumn19.MaxLength = 5
        UltraGridColumn19.MaxWidth = 65
        UltraGridColumn19.MinWidth = 65
        Appearance115.TextHAlignAsString = "Center"
        UltraGridColumn20.CellAppearance = Appearance115
        UltraGridColumn20.Header.Caption = "Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period"
        UltraGridColumn20.MaxLength = 5
        UltraGridColumn20.MaxWidth = 65
        UltraGridColumn20.MinWidth = 65
        UltraGridColumn20.Width = 65
        Appearance116.TextHAlignAsString = "Center"
        UltraGridColumn21.CellAppearance = Appearance116
        UltraGridColumn21.Header.Caption = "Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Span"
        UltraGridColumn21.MaxLength = 5
        UltraGridColumn21.MaxWidth = 60
        UltraGridColumn21.MinWidth = 60
        UltraGridColumn21.Width = 60
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21})
        UltraGridBand2.GroupHeadersVisible = False
        UltraGridGroup2.Key = "PropertyGroup"
        UltraGridBand2.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup2})
        Me.gridPropertyTotals.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.gridPropertyTotals.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridPropertyTotals.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridPropertyTotals.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridPropertyTotals.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridPropertyTotals.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPropertyTotals.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.gridPropertyTotals.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridPropertyTotals.DisplayLayout.Override.CellAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 10.0!
        Appearance22.ForeColor = System.Drawing.Color.White
        Appearance22.TextHAlignAsString = "Center"
        Me.gridPropertyTotals.DisplayLayout.Override.HeaderAppearance = Appearance22
        Me.gridPropertyTotals.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridPropertyTotals.DisplayLayout.Override.RowAlternateAppearance = Appearance23
        Appearance24.BorderColor = System.Drawing.Color.LightGray
        Appearance24.TextVAlignAsString = "Middle"
        Me.gridPropertyTotals.DisplayLayout.Override.RowAppearance = Appearance24
        Me.gridPropertyTotals.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPropertyTotals.DisplayLayout.Override.RowSizing = CType(5, Infragistics.Win.UltraWinGrid.RowSizing)
        Appearance25.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance25.BorderColor = System.Drawing.Color.Black
        Appearance25.ForeColor = System.Drawing.Color.Black
        Me.gridPropertyTotals.DisplayLayout.Override.SelectedRowAppearance = Appearance25
        Me.gridPropertyTotals.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridPropertyTotals.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPropertyTotals.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance117.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook2.Appearance = Appearance117
        Me.gridPropertyTotals.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.gridPropertyTotals.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.gridPropertyTotals.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridPropertyTotals.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPropertyTotals.Location = New System.Drawing.Point(11, 390)
        Me.gridPropertyTotals.Name = "gridPropertyTotals"
        Me.gridPropertyTotals.Size = New System.Drawing.Size(584, 115)
        Me.gridPropertyTotals.TabIndex = 281
        Me.gridPropertyTotals.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udsPropertyTotals
        '
        Me.udsPropertyTotals.Band.Columns.AddRange(New Object() {UltraDataColumn7, UltraDataColumn8})
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.chkEnableAlternatePostingTime)
        Me.UltraTabPageControl7.Controls.Add(Me.tmAutoOrderPostTime)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl7.Controls.Add(Me.lblFacility)
        Me.UltraTabPageControl7.Controls.Add(Me.cmbFacility)
        Me.UltraTabPageControl7.Controls.Add(Me.chkAutoPost)
        Me.UltraTabPageControl7.Controls.Add(Me.chkAPSunday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkAPSaturday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkAPFriday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkAPThursday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkAPWednesday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkAPTuesday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkAPMonday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkSunday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkSaturday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkFriday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkThursday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkWednesday)
        Me.UltraTabPageControl7.Controls.Add(Me.chkTuesday)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl7.Controls.Add(Me.chkMonday)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(606, 511)
        '
        'chkEnableAlternatePostingTime
        '
        Me.chkEnableAlternatePostingTime.AutoSize = True
        Me.chkEnableAlternatePostingTime.Location = New System.Drawing.Point(201, 342)
        Me.chkEnableAlternatePostingTime.Name = "chkEnableAlternatePostingTime"
        Me.chkEnableAlternatePostingTime.Size = New System.Drawing.Size(15, 14)
        Me.chkEnableAlternatePostingTime.TabIndex = 310
        Me.chkEnableAlternatePostingTime.UseVisualStyleBackColor = True
        '
        'tmAutoOrderPostTime
        '
        Me.tmAutoOrderPostTime.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.tmAutoOrderPostTime.InputMask = "{LOC}hh:mm tt"
        Me.tmAutoOrderPostTime.Location = New System.Drawing.Point(320, 338)
        Me.tmAutoOrderPostTime.Name = "tmAutoOrderPostTime"
        Me.tmAutoOrderPostTime.NonAutoSizeHeight = 20
        Me.tmAutoOrderPostTime.Size = New System.Drawing.Size(80, 22)
        Me.tmAutoOrderPostTime.SpinButtonDisplayStyle = CType(2, Infragistics.Win.SpinButtonDisplayStyle)
        Me.tmAutoOrderPostTime.TabIndex = 309
        Me.tmAutoOrderPostTime.Text = "12:00 AM"
        '
        'UltraLabel11
        '
        Appearance118.BackColor = System.Drawing.Color.White
        Appearance118.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance118.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance118.ForeColor = System.Drawing.Color.DimGray
        Appearance118.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance118
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(222, 338)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(107, 21)
        Me.UltraLabel11.TabIndex = 247
        Me.UltraLabel11.Text = "Posting Time:"
        '
        'lblFacility
        '
        Appearance119.BackColor = System.Drawing.Color.White
        Appearance119.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance119.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance119.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance119.ForeColor = System.Drawing.Color.DimGray
        Appearance119.TextVAlignAsString = "Middle"
        Me.lblFacility.Appearance = Appearance119
        Me.lblFacility.BackColorInternal = System.Drawing.Color.White
        Me.lblFacility.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFacility.Location = New System.Drawing.Point(222, 240)
        Me.lblFacility.Name = "lblFacility"
        Me.lblFacility.Size = New System.Drawing.Size(92, 21)
        Me.lblFacility.TabIndex = 246
        Me.lblFacility.Text = "Facility:"
        '
        'cmbFacility
        '
        Appearance120.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFacility.Appearance = Appearance120
        Me.cmbFacility.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance121.BackColor = System.Drawing.Color.White
        Appearance121.BackColor2 = System.Drawing.SystemColors.Control
        Appearance121.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance121.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbFacility.ButtonAppearance = Appearance121
        Me.cmbFacility.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbFacility.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFacility.Location = New System.Drawing.Point(320, 240)
        Me.cmbFacility.Name = "cmbFacility"
        Me.cmbFacility.Size = New System.Drawing.Size(238, 22)
        Me.cmbFacility.TabIndex = 245
        Me.cmbFacility.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkAutoPost
        '
        Appearance122.FontData.BoldAsString = "True"
        Appearance122.FontData.Name = "Arial"
        Appearance122.FontData.SizeInPoints = 10.0!
        Appearance122.ForeColor = System.Drawing.Color.DimGray
        Me.chkAutoPost.Appearance = Appearance122
        Me.chkAutoPost.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoPost.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAutoPost.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoPost.Location = New System.Drawing.Point(8, 240)
        Me.chkAutoPost.Name = "chkAutoPost"
        Me.chkAutoPost.Size = New System.Drawing.Size(168, 20)
        Me.chkAutoPost.TabIndex = 34
        Me.chkAutoPost.Text = "Auto Post Orders:"
        '
        'chkAPSunday
        '
        Appearance123.FontData.BoldAsString = "True"
        Appearance123.FontData.Name = "Arial"
        Appearance123.FontData.SizeInPoints = 10.0!
        Appearance123.ForeColor = System.Drawing.Color.DimGray
        Me.chkAPSunday.Appearance = Appearance123
        Me.chkAPSunday.BackColor = System.Drawing.Color.Transparent
        Me.chkAPSunday.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAPSunday.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAPSunday.Location = New System.Drawing.Point(48, 408)
        Me.chkAPSunday.Name = "chkAPSunday"
        Me.chkAPSunday.Size = New System.Drawing.Size(128, 20)
        Me.chkAPSunday.TabIndex = 33
        Me.chkAPSunday.Text = "Sundays:"
    End Sub

End Class
