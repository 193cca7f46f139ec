<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertyKitItemsEdit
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
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtItemDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblItemDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPropertyGroup As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbPropertyGroup As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblInventoryEntity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbInventoryEntity As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblItemNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents gridPropertyKitItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents txtItemNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbVendors As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmQuantity As ucIntegerEdit
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PropertyKitItems As libLockdown.PropertyKitItemList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PropertyKitItemList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PropertyKitItemID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PropertyKit")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Group")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryEntity")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemDescription")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Amount")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemNumber")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupID")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryEntityID")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PropertyKitID")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorEntityID")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupName", 0)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryName", 1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorName", 2)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FormatedAmount", 3)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertyKitItemsEdit))
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.gridPropertyKitItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.PropertyKitItems = New libLockdown.PropertyKitItemList()
        Me.cmdAdd = New Infragistics.Win.Misc.UltraButton()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.txtItemDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblItemDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPropertyGroup = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPropertyGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblInventoryEntity = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInventoryEntity = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.lblItemNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New ucIntegerEdit()
        Me.txtItemNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbVendors = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmQuantity = New ucIntegerEdit()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.gridPropertyKitItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPropertyGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInventoryEntity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(848, 440)
        Me.UltraLabel1.TabIndex = 1
        '
        'CmdClose
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance5.Image = My.Resources.Resources.delete24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance5
        Me.CmdClose.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaFlatButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(728, 368)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 10
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance6.Image = My.Resources.Resources.check24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance6
        Me.cmdSave.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaFlatButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(24, 368)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridPropertyKitItems
        '
        Me.gridPropertyKitItems.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridPropertyKitItems.DataSource = Me.PropertyKitItems
        Appearance7.BackColor = System.Drawing.Color.White
        Me.gridPropertyKitItems.DisplayLayout.Appearance = Appearance7
        Me.gridPropertyKitItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 13
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 87
        UltraGridColumn3.Header.VisiblePosition = 12
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.Width = 57
        UltraGridColumn4.Header.VisiblePosition = 0
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 27
        UltraGridColumn7.Header.VisiblePosition = 11
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 73
        UltraGridColumn8.Header.Caption = "Is Active"
        UltraGridColumn8.Header.VisiblePosition = 4
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.MaxWidth = 65
        UltraGridColumn8.MinWidth = 65
        UltraGridColumn8.Width = 65
        UltraGridColumn9.Header.Caption = "Item Description"
        UltraGridColumn9.Header.VisiblePosition = 1
        UltraGridColumn9.Width = 341
        UltraGridColumn10.Header.VisiblePosition = 15
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.MaxWidth = 75
        UltraGridColumn10.MinWidth = 75
        UltraGridColumn10.Width = 75
        UltraGridColumn11.Header.Caption = "Item #"
        UltraGridColumn11.Header.VisiblePosition = 19
        UltraGridColumn11.MaxWidth = 75
        UltraGridColumn11.MinWidth = 75
        UltraGridColumn11.Width = 75
        UltraGridColumn12.Header.VisiblePosition = 9
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 46
        UltraGridColumn13.Header.VisiblePosition = 2
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 70
        UltraGridColumn14.Header.VisiblePosition = 14
        UltraGridColumn14.Hidden = True
        UltraGridColumn14.Width = 67
        UltraGridColumn15.Header.Caption = "Quantity"
        UltraGridColumn15.Header.VisiblePosition = 20
        UltraGridColumn15.MaxWidth = 65
        UltraGridColumn15.MinWidth = 65
        UltraGridColumn15.Width = 65
        UltraGridColumn16.Header.VisiblePosition = 8
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 80
        UltraGridColumn17.Header.VisiblePosition = 5
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.Width = 43
        UltraGridColumn18.Header.VisiblePosition = 6
        UltraGridColumn18.Hidden = True
        UltraGridColumn18.Width = 40
        UltraGridColumn19.Header.VisiblePosition = 7
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.Width = 39
        UltraGridColumn20.Header.VisiblePosition = 10
        UltraGridColumn20.Hidden = True
        UltraGridColumn20.Width = 49
        UltraGridColumn21.Header.VisiblePosition = 3
        UltraGridColumn21.Hidden = True
        UltraGridColumn21.Width = 68
        UltraGridColumn5.Header.Caption = "Group"
        UltraGridColumn5.Header.VisiblePosition = 16
        UltraGridColumn5.MaxWidth = 75
        UltraGridColumn5.MinWidth = 75
        UltraGridColumn5.Width = 75
        UltraGridColumn6.Header.Caption = "Inventory"
        UltraGridColumn6.Header.VisiblePosition = 17
        UltraGridColumn6.MaxWidth = 75
        UltraGridColumn6.MinWidth = 75
        UltraGridColumn6.Width = 75
        UltraGridColumn2.Header.Caption = "Vendor"
        UltraGridColumn2.Header.VisiblePosition = 18
        UltraGridColumn2.MaxWidth = 75
        UltraGridColumn2.MinWidth = 75
        UltraGridColumn2.Width = 75
        UltraGridColumn22.Header.Caption = "Amount"
        UltraGridColumn22.Header.VisiblePosition = 21
        UltraGridColumn22.MaxWidth = 75
        UltraGridColumn22.MinWidth = 75
        UltraGridColumn22.Width = 75
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn3, UltraGridColumn4, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn5, UltraGridColumn6, UltraGridColumn2, UltraGridColumn22})
        Me.gridPropertyKitItems.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridPropertyKitItems.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridPropertyKitItems.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridPropertyKitItems.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPropertyKitItems.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPropertyKitItems.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.gridPropertyKitItems.DisplayLayout.Override.CardAreaAppearance = Appearance2
        Me.gridPropertyKitItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridPropertyKitItems.DisplayLayout.Override.CellPadding = 0
        Me.gridPropertyKitItems.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 10.0!
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.TextHAlignAsString = "Center"
        Me.gridPropertyKitItems.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.gridPropertyKitItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridPropertyKitItems.DisplayLayout.Override.RowAlternateAppearance = Appearance4
        Appearance8.BorderColor = System.Drawing.Color.LightGray
        Appearance8.TextVAlignAsString = "Middle"
        Me.gridPropertyKitItems.DisplayLayout.Override.RowAppearance = Appearance8
        Me.gridPropertyKitItems.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance14.BorderColor = System.Drawing.Color.Black
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.gridPropertyKitItems.DisplayLayout.Override.SelectedRowAppearance = Appearance14
        Me.gridPropertyKitItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPropertyKitItems.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPropertyKitItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridPropertyKitItems.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance15
        Me.gridPropertyKitItems.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridPropertyKitItems.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridPropertyKitItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridPropertyKitItems.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridPropertyKitItems.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridPropertyKitItems.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridPropertyKitItems.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPropertyKitItems.Location = New System.Drawing.Point(24, 144)
        Me.gridPropertyKitItems.Name = "gridPropertyKitItems"
        Me.gridPropertyKitItems.Size = New System.Drawing.Size(800, 211)
        Me.gridPropertyKitItems.TabIndex = 225
        Me.gridPropertyKitItems.TabStop = False
        Me.gridPropertyKitItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PropertyKitItems
        '
        Me.PropertyKitItems.DBSaveReload = True
        '
        'cmdAdd
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance24.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance24.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        Appearance24.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdAdd.Appearance = Appearance24
        Me.cmdAdd.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaFlatButton
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAdd.Location = New System.Drawing.Point(624, 96)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(96, 40)
        Me.cmdAdd.TabIndex = 7
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdDelete
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance30.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance30.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        Appearance30.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDelete.Appearance = Appearance30
        Me.cmdDelete.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaFlatButton
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDelete.Location = New System.Drawing.Point(728, 96)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(96, 40)
        Me.cmdDelete.TabIndex = 8
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtItemDescription
        '
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtItemDescription.Appearance = Appearance25
        Me.txtItemDescription.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtItemDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemDescription.Location = New System.Drawing.Point(144, 24)
        Me.txtItemDescription.Name = "txtItemDescription"
        Me.txtItemDescription.Size = New System.Drawing.Size(264, 22)
        Me.txtItemDescription.TabIndex = 0
        Me.txtItemDescription.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblItemDescription
        '
        Appearance36.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance36.ForeColor = System.Drawing.Color.DimGray
        Me.lblItemDescription.Appearance = Appearance36
        Me.lblItemDescription.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblItemDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemDescription.Location = New System.Drawing.Point(24, 24)
        Me.lblItemDescription.Name = "lblItemDescription"
        Me.lblItemDescription.Size = New System.Drawing.Size(104, 16)
        Me.lblItemDescription.TabIndex = 229
        Me.lblItemDescription.Text = "Description:"
        '
        'lblPropertyGroup
        '
        Appearance37.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance37.ForeColor = System.Drawing.Color.DimGray
        Me.lblPropertyGroup.Appearance = Appearance37
        Me.lblPropertyGroup.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPropertyGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropertyGroup.Location = New System.Drawing.Point(24, 48)
        Me.lblPropertyGroup.Name = "lblPropertyGroup"
        Me.lblPropertyGroup.Size = New System.Drawing.Size(120, 24)
        Me.lblPropertyGroup.TabIndex = 232
        Me.lblPropertyGroup.Text = "Group:"
        '
        'cmbPropertyGroup
        '
        Appearance39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPropertyGroup.Appearance = Appearance39
        Me.cmbPropertyGroup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPropertyGroup.ButtonAppearance = Appearance43
        Me.cmbPropertyGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbPropertyGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPropertyGroup.Location = New System.Drawing.Point(144, 48)
        Me.cmbPropertyGroup.Name = "cmbPropertyGroup"
        Me.cmbPropertyGroup.Size = New System.Drawing.Size(264, 22)
        Me.cmbPropertyGroup.TabIndex = 1
        Me.cmbPropertyGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblInventoryEntity
        '
        Appearance27.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance27.ForeColor = System.Drawing.Color.DimGray
        Me.lblInventoryEntity.Appearance = Appearance27
        Me.lblInventoryEntity.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInventoryEntity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventoryEntity.Location = New System.Drawing.Point(24, 72)
        Me.lblInventoryEntity.Name = "lblInventoryEntity"
        Me.lblInventoryEntity.Size = New System.Drawing.Size(120, 24)
        Me.lblInventoryEntity.TabIndex = 234
        Me.lblInventoryEntity.Text = "Inventory:"
        '
        'cmbInventoryEntity
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInventoryEntity.Appearance = Appearance21
        Me.cmbInventoryEntity.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInventoryEntity.ButtonAppearance = Appearance10
        Me.cmbInventoryEntity.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbInventoryEntity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventoryEntity.Location = New System.Drawing.Point(144, 72)
        Me.cmbInventoryEntity.Name = "cmbInventoryEntity"
        Me.cmbInventoryEntity.Size = New System.Drawing.Size(264, 22)
        Me.cmbInventoryEntity.TabIndex = 2
        Me.cmbInventoryEntity.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblAmount
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.lblAmount.Appearance = Appearance11
        Me.lblAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(440, 48)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(104, 24)
        Me.lblAmount.TabIndex = 236
        Me.lblAmount.Text = "Amount:"
        '
        'lblItemNumber
        '
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Me.lblItemNumber.Appearance = Appearance22
        Me.lblItemNumber.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblItemNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemNumber.Location = New System.Drawing.Point(440, 24)
        Me.lblItemNumber.Name = "lblItemNumber"
        Me.lblItemNumber.Size = New System.Drawing.Size(104, 24)
        Me.lblItemNumber.TabIndex = 238
        Me.lblItemNumber.Text = "Item Number:"
        '
        'nmAmount
        '
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.Black
        Appearance29.TextHAlignAsString = "Right"
        Me.nmAmount.Appearance = Appearance29
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = False
        Me.nmAmount.ForeColor = System.Drawing.Color.Black
        Me.nmAmount.Location = New System.Drawing.Point(560, 48)
        Me.nmAmount.MaxValue = 1000000.0R
        Me.nmAmount.MinValue = 0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(264, 19)
        Me.nmAmount.TabIndex = 5
        Me.nmAmount.Text = "$0.00"
        Me.nmAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount.Value = CType(0, Long)
        '
        'txtItemNumber
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtItemNumber.Appearance = Appearance26
        Me.txtItemNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtItemNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemNumber.Location = New System.Drawing.Point(560, 24)
        Me.txtItemNumber.Name = "txtItemNumber"
        Me.txtItemNumber.Size = New System.Drawing.Size(264, 22)
        Me.txtItemNumber.TabIndex = 4
        Me.txtItemNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbVendors
        '
        Appearance40.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance40.TextVAlignAsString = "Middle"
        Me.cmbVendors.Appearance = Appearance40
        Me.cmbVendors.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.Control
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendors.ButtonAppearance = Appearance9
        Me.cmbVendors.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendors.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendors.Location = New System.Drawing.Point(144, 96)
        Me.cmbVendors.Name = "cmbVendors"
        Me.cmbVendors.Size = New System.Drawing.Size(264, 22)
        Me.cmbVendors.TabIndex = 3
        Me.cmbVendors.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance28.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance28
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 96)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel2.TabIndex = 385
        Me.UltraLabel2.Text = "Vendor:"
        '
        'nmQuantity
        '
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance23.ForeColor = System.Drawing.Color.Black
        Appearance23.TextHAlignAsString = "Right"
        Me.nmQuantity.Appearance = Appearance23
        Me.nmQuantity.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmQuantity.CurrencyDisplay = False
        Me.nmQuantity.DisplayZero = False
        Me.nmQuantity.ForeColor = System.Drawing.Color.Black
        Me.nmQuantity.Location = New System.Drawing.Point(560, 69)
        Me.nmQuantity.MaxValue = 1000000.0R
        Me.nmQuantity.MinValue = 0R
        Me.nmQuantity.Name = "nmQuantity"
        Me.nmQuantity.Size = New System.Drawing.Size(264, 19)
        Me.nmQuantity.TabIndex = 6
        Me.nmQuantity.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmQuantity.Value = CType(0, Long)
        '
        'UltraLabel3
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance12
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(440, 69)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel3.TabIndex = 386
        Me.UltraLabel3.Text = "Quantity:"
        '
        'frmPropertyKitItemsEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(848, 440)
        Me.ControlBox = False
        Me.Controls.Add(Me.nmQuantity)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cmbVendors)
        Me.Controls.Add(Me.txtItemNumber)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblItemNumber)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblInventoryEntity)
        Me.Controls.Add(Me.cmbInventoryEntity)
        Me.Controls.Add(Me.lblPropertyGroup)
        Me.Controls.Add(Me.cmbPropertyGroup)
        Me.Controls.Add(Me.txtItemDescription)
        Me.Controls.Add(Me.lblItemDescription)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.gridPropertyKitItems)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel1)
        Me.MinimumSize = New System.Drawing.Size(856, 448)
        Me.Name = "frmPropertyKitItemsEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Property Kit Items"
        CType(Me.gridPropertyKitItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPropertyGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInventoryEntity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
