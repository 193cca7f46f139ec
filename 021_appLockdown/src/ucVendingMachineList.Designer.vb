<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucVendingMachineList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("VendingMachineList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendingMachineID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MachineName")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PriceListID")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendingLocationID")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Customer")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsOnsite")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1LockedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1NormalAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2LockedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3LockedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.gridVendingMachines = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.VendingMachineList1 = New libLockdown.VendingMachineList()
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBotBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTopBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblRightBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEdit = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAdd = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDelete = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEnable = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCopy = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.gridVendingMachines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridVendingMachines
        '
        Me.gridVendingMachines.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridVendingMachines.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridVendingMachines.DataSource = Me.VendingMachineList1
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.gridVendingMachines.DisplayLayout.Appearance = Appearance1
        Me.gridVendingMachines.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 136
        UltraGridColumn2.Header.Caption = "Vending Machine"
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MaxWidth = 529
        UltraGridColumn2.MinWidth = 529
        UltraGridColumn2.Width = 529
        UltraGridColumn8.Header.VisiblePosition = 2
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 244
        UltraGridColumn3.Header.Caption = "Is Active"
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.MaxWidth = 75
        UltraGridColumn3.MinWidth = 75
        UltraGridColumn3.Width = 75
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 113
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 92
        UltraGridColumn5.Header.VisiblePosition = 6
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 84
        UltraGridColumn9.Header.VisiblePosition = 7
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.Width = 94
        UltraGridColumn24.Header.VisiblePosition = 8
        UltraGridColumn24.Hidden = True
        UltraGridColumn24.Width = 63
        UltraGridColumn6.Header.VisiblePosition = 10
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 64
        UltraGridColumn25.Header.VisiblePosition = 9
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.Width = 58
        UltraGridColumn26.Header.VisiblePosition = 11
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 35
        UltraGridColumn27.Header.VisiblePosition = 12
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.Width = 31
        UltraGridColumn28.Header.VisiblePosition = 13
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.Width = 46
        UltraGridColumn29.Header.VisiblePosition = 14
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.Width = 61
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn8, UltraGridColumn3, UltraGridColumn4, UltraGridColumn7, UltraGridColumn5, UltraGridColumn9, UltraGridColumn24, UltraGridColumn6, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29})
        Me.gridVendingMachines.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridVendingMachines.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridVendingMachines.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridVendingMachines.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridVendingMachines.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridVendingMachines.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridVendingMachines.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Appearance2.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.gridVendingMachines.DisplayLayout.Override.HeaderAppearance = Appearance2
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.gridVendingMachines.DisplayLayout.Override.RowSelectorAppearance = Appearance4
        Me.gridVendingMachines.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.gridVendingMachines.DisplayLayout.Override.SelectedRowAppearance = Appearance3
        Me.gridVendingMachines.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridVendingMachines.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridVendingMachines.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridVendingMachines.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridVendingMachines.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridVendingMachines.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridVendingMachines.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridVendingMachines.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridVendingMachines.Location = New System.Drawing.Point(0, 0)
        Me.gridVendingMachines.Name = "gridVendingMachines"
        Me.gridVendingMachines.Size = New System.Drawing.Size(606, 128)
        Me.gridVendingMachines.TabIndex = 254
        Me.gridVendingMachines.TabStop = False
        Me.gridVendingMachines.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'VendingMachineList1
        '
        Me.VendingMachineList1.DBSaveReload = True
        '
        'lblBackground
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance13
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(688, 128)
        Me.lblBackground.TabIndex = 255
        '
        'lblBotBorder
        '
        Me.lblBotBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBotBorder.Appearance = Appearance10
        Me.lblBotBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblBotBorder.Location = New System.Drawing.Point(624, 127)
        Me.lblBotBorder.Name = "lblBotBorder"
        Me.lblBotBorder.Size = New System.Drawing.Size(64, 1)
        Me.lblBotBorder.TabIndex = 261
        '
        'lblTopBorder
        '
        Me.lblTopBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblTopBorder.Appearance = Appearance9
        Me.lblTopBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblTopBorder.Location = New System.Drawing.Point(624, 0)
        Me.lblTopBorder.Name = "lblTopBorder"
        Me.lblTopBorder.Size = New System.Drawing.Size(64, 1)
        Me.lblTopBorder.TabIndex = 260
        '
        'lblRightBorder
        '
        Me.lblRightBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(165, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblRightBorder.Appearance = Appearance6
        Me.lblRightBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblRightBorder.Location = New System.Drawing.Point(687, 0)
        Me.lblRightBorder.Name = "lblRightBorder"
        Me.lblRightBorder.Size = New System.Drawing.Size(1, 128)
        Me.lblRightBorder.TabIndex = 259
        '
        'lblEdit
        '
        Me.lblEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance15.Image = My.Resources.Resources.edit24
        Appearance15.TextHAlignAsString = "Center"
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblEdit.Appearance = Appearance15
        Me.lblEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEdit.HotTrackAppearance = Appearance14
        Me.lblEdit.Location = New System.Drawing.Point(612, 32)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(76, 24)
        Me.lblEdit.TabIndex = 257
        Me.lblEdit.Text = "Edit"
        Me.lblEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblAdd
        '
        Me.lblAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance16.Image = My.Resources.Resources.add24
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblAdd.Appearance = Appearance16
        Me.lblAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance1LockedAppearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAdd.HotTrackAppearance = Appearance1LockedAppearance
        Me.lblAdd.Location = New System.Drawing.Point(612, 1)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(76, 24)
        Me.lblAdd.TabIndex = 256
        Me.lblAdd.Text = "Add"
        Me.lblAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblDelete
        '
        Me.lblDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1NormalAppearance.BackColor = System.Drawing.Color.White
        Appearance1NormalAppearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1NormalAppearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1NormalAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1NormalAppearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance1NormalAppearance.Image = My.Resources.Resources.forbidden24
        Appearance1NormalAppearance.TextHAlignAsString = "Center"
        Appearance1NormalAppearance.TextVAlignAsString = "Middle"
        Me.lblDelete.Appearance = Appearance1NormalAppearance
        Me.lblDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance2LockedAppearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDelete.HotTrackAppearance = Appearance2LockedAppearance
        Me.lblDelete.Location = New System.Drawing.Point(612, 62)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(76, 24)
        Me.lblDelete.TabIndex = 258
        Me.lblDelete.Text = "Disable"
        Me.lblDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblEnable
        '
        Me.lblEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance17.Image = My.Resources.Resources.add24
        Appearance17.TextHAlignAsString = "Center"
        Appearance17.TextVAlignAsString = "Middle"
        Me.lblEnable.Appearance = Appearance17
        Me.lblEnable.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance3LockedAppearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEnable.HotTrackAppearance = Appearance3LockedAppearance
        Me.lblEnable.Location = New System.Drawing.Point(612, 62)
        Me.lblEnable.Name = "lblEnable"
        Me.lblEnable.Size = New System.Drawing.Size(76, 24)
        Me.lblEnable.TabIndex = 262
        Me.lblEnable.Text = "Enable"
        Me.lblEnable.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblEnable.Visible = False
        '
        'lblCopy
        '
        Me.lblCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance11.Image = My.Resources.Resources.addmult24
        Appearance11.TextHAlignAsString = "Center"
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblCopy.Appearance = Appearance11
        Me.lblCopy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCopy.HotTrackAppearance = Appearance12
        Me.lblCopy.Location = New System.Drawing.Point(612, 92)
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(76, 24)
        Me.lblCopy.TabIndex = 264
        Me.lblCopy.Text = "Copy"
        Me.lblCopy.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblCopy.Visible = False
        '
        'ucVendingMachineList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblCopy)
        Me.Controls.Add(Me.lblEnable)
        Me.Controls.Add(Me.gridVendingMachines)
        Me.Controls.Add(Me.lblBotBorder)
        Me.Controls.Add(Me.lblTopBorder)
        Me.Controls.Add(Me.lblRightBorder)
        Me.Controls.Add(Me.lblEdit)
        Me.Controls.Add(Me.lblAdd)
        Me.Controls.Add(Me.lblDelete)
        Me.Controls.Add(Me.lblBackground)
        Me.Name = "ucVendingMachineList"
        Me.Size = New System.Drawing.Size(688, 128)
        CType(Me.gridVendingMachines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridVendingMachines As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBotBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTopBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRightBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdd As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDelete As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents VendingMachineList1 As libLockdown.VendingMachineList
    Friend WithEvents lblEnable As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCopy As Infragistics.Win.Misc.UltraLabel
End Class
