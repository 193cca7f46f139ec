<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucVendingLocationLIst
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("VendingLocationList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendingLocationID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastEditedBy")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastEditDate")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsOnsite")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EditedByUser", 0)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName", 1)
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
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.gridVendingLocations = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.VendingLocationList1 = New libLockdown.VendingLocationList()
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBotBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTopBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblRightBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEdit = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAdd = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDelete = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEnable = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCopy = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.gridVendingLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridVendingLocations
        '
        Me.gridVendingLocations.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridVendingLocations.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridVendingLocations.DataSource = Me.VendingLocationList1
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.gridVendingLocations.DisplayLayout.Appearance = Appearance17
        Me.gridVendingLocations.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 158
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.MaxWidth = 263
        UltraGridColumn2.MinWidth = 263
        UltraGridColumn2.Width = 263
        UltraGridColumn3.Header.Caption = "Is Active"
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.MaxWidth = 75
        UltraGridColumn3.MinWidth = 75
        UltraGridColumn3.Width = 75
        UltraGridColumn4.Header.Caption = "Edited By"
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 155
        UltraGridColumn5.Header.Caption = "Last Edited"
        UltraGridColumn5.Header.VisiblePosition = 8
        UltraGridColumn5.MaxWidth = 85
        UltraGridColumn5.MinWidth = 85
        UltraGridColumn5.Width = 85
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 88
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 59
        UltraGridColumn8.Header.VisiblePosition = 9
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 76
        UltraGridColumn9.Header.VisiblePosition = 10
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.Width = 52
        UltraGridColumn10.Header.VisiblePosition = 11
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 50
        UltraGridColumn11.Header.VisiblePosition = 12
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 60
        UltraGridColumn12.Header.VisiblePosition = 13
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 79
        UltraGridColumn13.Header.Caption = "Edited By"
        UltraGridColumn13.Header.VisiblePosition = 7
        UltraGridColumn13.MaxWidth = 100
        UltraGridColumn13.MinWidth = 100
        UltraGridColumn13.Width = 100
        UltraGridColumn14.Header.Caption = "Name"
        UltraGridColumn14.Header.VisiblePosition = 2
        UltraGridColumn14.Width = 341
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14})
        Me.gridVendingLocations.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridVendingLocations.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridVendingLocations.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridVendingLocations.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridVendingLocations.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridVendingLocations.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridVendingLocations.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 10.0!
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.gridVendingLocations.DisplayLayout.Override.HeaderAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.gridVendingLocations.DisplayLayout.Override.RowSelectorAppearance = Appearance2
        Me.gridVendingLocations.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.gridVendingLocations.DisplayLayout.Override.SelectedRowAppearance = Appearance3
        Me.gridVendingLocations.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridVendingLocations.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridVendingLocations.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridVendingLocations.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridVendingLocations.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridVendingLocations.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridVendingLocations.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridVendingLocations.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridVendingLocations.Location = New System.Drawing.Point(0, 0)
        Me.gridVendingLocations.Name = "gridVendingLocations"
        Me.gridVendingLocations.Size = New System.Drawing.Size(603, 128)
        Me.gridVendingLocations.TabIndex = 262
        Me.gridVendingLocations.TabStop = False
        Me.gridVendingLocations.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'VendingLocationList1
        '
        Me.VendingLocationList1.DBSaveReload = True
        '
        'lblBackground
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance4
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(688, 128)
        Me.lblBackground.TabIndex = 263
        '
        'lblBotBorder
        '
        Me.lblBotBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBotBorder.Appearance = Appearance5
        Me.lblBotBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblBotBorder.Location = New System.Drawing.Point(624, 127)
        Me.lblBotBorder.Name = "lblBotBorder"
        Me.lblBotBorder.Size = New System.Drawing.Size(64, 1)
        Me.lblBotBorder.TabIndex = 269
        '
        'lblTopBorder
        '
        Me.lblTopBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblTopBorder.Appearance = Appearance6
        Me.lblTopBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblTopBorder.Location = New System.Drawing.Point(624, 0)
        Me.lblTopBorder.Name = "lblTopBorder"
        Me.lblTopBorder.Size = New System.Drawing.Size(64, 1)
        Me.lblTopBorder.TabIndex = 268
        '
        'lblRightBorder
        '
        Me.lblRightBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(165, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblRightBorder.Appearance = Appearance7
        Me.lblRightBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblRightBorder.Location = New System.Drawing.Point(687, 0)
        Me.lblRightBorder.Name = "lblRightBorder"
        Me.lblRightBorder.Size = New System.Drawing.Size(1, 128)
        Me.lblRightBorder.TabIndex = 267
        '
        'lblEdit
        '
        Me.lblEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance8.Image = My.Resources.Resources.edit24
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        Me.lblEdit.Appearance = Appearance8
        Me.lblEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEdit.HotTrackAppearance = Appearance9
        Me.lblEdit.Location = New System.Drawing.Point(609, 32)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(79, 24)
        Me.lblEdit.TabIndex = 265
        Me.lblEdit.Text = "Edit"
        Me.lblEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblAdd
        '
        Me.lblAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance10.Image = My.Resources.Resources.add24
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblAdd.Appearance = Appearance10
        Me.lblAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAdd.HotTrackAppearance = Appearance11
        Me.lblAdd.Location = New System.Drawing.Point(609, 1)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(79, 24)
        Me.lblAdd.TabIndex = 264
        Me.lblAdd.Text = "Add"
        Me.lblAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblDelete
        '
        Me.lblDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance12.Image = My.Resources.Resources.forbidden24
        Appearance12.TextHAlignAsString = "Center"
        Appearance12.TextVAlignAsString = "Middle"
        Me.lblDelete.Appearance = Appearance12
        Me.lblDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDelete.HotTrackAppearance = Appearance13
        Me.lblDelete.Location = New System.Drawing.Point(609, 62)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(76, 24)
        Me.lblDelete.TabIndex = 266
        Me.lblDelete.Text = "Disable"
        Me.lblDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblEnable
        '
        Me.lblEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance14.Image = My.Resources.Resources.add24
        Appearance14.TextHAlignAsString = "Center"
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblEnable.Appearance = Appearance14
        Me.lblEnable.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEnable.HotTrackAppearance = Appearance15
        Me.lblEnable.Location = New System.Drawing.Point(609, 62)
        Me.lblEnable.Name = "lblEnable"
        Me.lblEnable.Size = New System.Drawing.Size(76, 24)
        Me.lblEnable.TabIndex = 270
        Me.lblEnable.Text = "Enable"
        Me.lblEnable.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblEnable.Visible = False
        '
        'lblCopy
        '
        Me.lblCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance16.Image = My.Resources.Resources.addmult24
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblCopy.Appearance = Appearance16
        Me.lblCopy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCopy.HotTrackAppearance = Appearance18
        Me.lblCopy.Location = New System.Drawing.Point(609, 92)
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(76, 24)
        Me.lblCopy.TabIndex = 271
        Me.lblCopy.Text = "Copy"
        Me.lblCopy.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblCopy.Visible = False
        '
        'ucVendingLocationLIst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblCopy)
        Me.Controls.Add(Me.lblEnable)
        Me.Controls.Add(Me.gridVendingLocations)
        Me.Controls.Add(Me.lblBotBorder)
        Me.Controls.Add(Me.lblTopBorder)
        Me.Controls.Add(Me.lblRightBorder)
        Me.Controls.Add(Me.lblEdit)
        Me.Controls.Add(Me.lblAdd)
        Me.Controls.Add(Me.lblDelete)
        Me.Controls.Add(Me.lblBackground)
        Me.Name = "ucVendingLocationLIst"
        Me.Size = New System.Drawing.Size(688, 128)
        CType(Me.gridVendingLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gridVendingLocations As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBotBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTopBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRightBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdd As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDelete As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents VendingLocationList1 As libLockdown.VendingLocationList
    Friend WithEvents lblEnable As Infragistics.Win.Misc.UltraLabel

    Friend WithEvents lblCopy As Infragistics.Win.Misc.UltraLabel
End Class
