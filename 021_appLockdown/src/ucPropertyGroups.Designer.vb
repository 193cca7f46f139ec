<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPropertyGroups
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
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents cmdNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridProperty As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDeleteGroup As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PropertyGroupID")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupName")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowDuplicates")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PreBuiltLocations", 0)
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook51 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.lblDeleteGroup = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdNew = New Infragistics.Win.Misc.UltraButton()
        Me.gridProperty = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.gridProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lblDeleteGroup)
        Me.Fill_Panel.Controls.Add(Me.cmdNew)
        Me.Fill_Panel.Controls.Add(Me.gridProperty)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel13)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(600, 528)
        Me.Fill_Panel.TabIndex = 234
        '
        'lblDeleteGroup
        '
        Me.lblDeleteGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        appearance61.BackColor = System.Drawing.Color.White
        appearance61.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        appearance61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        appearance61.TextHAlignAsString = "Left"
        appearance61.TextVAlignAsString = "Middle"
        Me.lblDeleteGroup.Appearance = appearance61
        Me.lblDeleteGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDeleteGroup.HotTrackAppearance = appearance23
        Me.lblDeleteGroup.Location = New System.Drawing.Point(496, 432)
        Me.lblDeleteGroup.Name = "lblDeleteGroup"
        Me.lblDeleteGroup.Size = New System.Drawing.Size(80, 24)
        Me.lblDeleteGroup.TabIndex = 317
        Me.lblDeleteGroup.Text = "Delete Group"
        Me.lblDeleteGroup.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance34.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance34.Image = Global.appLockdown.My.Resources.Resources.add24
        Appearance34.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdNew.Appearance = Appearance34
        Me.cmdNew.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNew.Location = New System.Drawing.Point(56, 480)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(96, 40)
        Me.cmdNew.TabIndex = 305
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridProperty
        '
        Me.gridProperty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridProperty.Cursor = System.Windows.Forms.Cursors.Default
        Appearance32.BackColor = System.Drawing.Color.White
        Me.gridProperty.DisplayLayout.Appearance = Appearance32
        Me.gridProperty.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn10.Header.VisiblePosition = 0
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 61
        UltraGridColumn16.Header.Caption = "Name"
        UltraGridColumn16.Header.VisiblePosition = 1
        UltraGridColumn16.Width = 541
        UltraGridColumn17.Header.VisiblePosition = 2
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.Width = 66
        UltraGridColumn18.Header.VisiblePosition = 3
        UltraGridColumn18.Hidden = True
        UltraGridColumn18.Width = 77
        UltraGridColumn19.Header.VisiblePosition = 4
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.Width = 171
        UltraGridColumn20.Header.VisiblePosition = 5
        UltraGridColumn20.Hidden = True
        UltraGridColumn20.Width = 130
        UltraGridColumn21.Header.VisiblePosition = 6
        UltraGridColumn21.Hidden = True
        UltraGridColumn21.Width = 103
        UltraGridColumn22.Header.VisiblePosition = 7
        UltraGridColumn22.Hidden = True
        UltraGridColumn22.Width = 87
        UltraGridColumn1.Header.Caption = "Allow Duplicates"
        UltraGridColumn1.Header.VisiblePosition = 8
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 186
        UltraGridColumn2.DataType = GetType(Boolean)
        UltraGridColumn2.Header.Caption = "Pre Built Locations"
        UltraGridColumn2.Header.VisiblePosition = 9
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 102
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn10, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn1, UltraGridColumn2})
        Me.gridProperty.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridProperty.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridProperty.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridProperty.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridProperty.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridProperty.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Me.gridProperty.DisplayLayout.Override.CardAreaAppearance = Appearance31
        Me.gridProperty.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridProperty.DisplayLayout.Override.CellPadding = 0
        Me.gridProperty.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 10.0!
        Appearance28.ForeColor = System.Drawing.Color.White
        Appearance28.TextHAlignAsString = "Center"
        Me.gridProperty.DisplayLayout.Override.HeaderAppearance = Appearance28
        Me.gridProperty.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridProperty.DisplayLayout.Override.RowAlternateAppearance = Appearance29
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BorderColor = System.Drawing.Color.LightGray
        Appearance30.TextVAlignAsString = "Middle"
        Me.gridProperty.DisplayLayout.Override.RowAppearance = Appearance30
        Me.gridProperty.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance17.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance17.BorderColor = System.Drawing.Color.Black
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.gridProperty.DisplayLayout.Override.SelectedRowAppearance = Appearance17
        Me.gridProperty.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProperty.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProperty.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridProperty.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook51.Appearance = Appearance39
        Me.gridProperty.DisplayLayout.ScrollBarLook = ScrollBarLook51
        Me.gridProperty.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.gridProperty.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridProperty.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridProperty.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridProperty.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridProperty.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.gridProperty.Location = New System.Drawing.Point(16, 80)
        Me.gridProperty.Name = "gridProperty"
        Me.gridProperty.Size = New System.Drawing.Size(560, 344)
        Me.gridProperty.TabIndex = 304
        Me.gridProperty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance18.TextHAlignAsString = "Left"
        Me.UltraLabel13.Appearance = Appearance18
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(272, 24)
        Me.UltraLabel13.TabIndex = 302
        Me.UltraLabel13.Text = "Property Groups"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance27.BackColor = System.Drawing.Color.White
        appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        appearance27.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        appearance27.Image = Global.appLockdown.My.Resources.Resources.delete24
        appearance27.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = appearance27
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(184, 480)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 306
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        appearance25.BackColor = System.Drawing.Color.White
        appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = appearance25
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(600, 528)
        Me.UltraLabel1.TabIndex = 179
        '
        'ucPropertyGroups
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Name = "ucPropertyGroups"
        Me.Size = New System.Drawing.Size(600, 528)
        Me.Fill_Panel.ResumeLayout(False)
        CType(Me.gridProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
